' Builds a silo design calculation report in Microsoft Word from values the form has already
' computed, with a single button click handler doing all the work. The handler attaches to a
' running Word instance or starts a new one, adds a blank document, and writes numbered sections
' in a fixed order: inputs, masses, seismic and wind loads, material loads, shell and cone
' stresses, roof checks, the cone-to-shell joint, stability, and ear-support data. The writing is
' done by helper calls that append bold or plain text, red text for failed checks, formula images,
' arrays and tables. Some branches depend on the roof-type radio buttons and the seismic intensity
' combo box. Several shared fields are rounded in place as they are printed.
Imports Microsoft.Office.Interop

Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole report synchronously on the UI thread, so the form stays busy until every
    ''' section has been appended to the Word document.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor '设置鼠标为等待状态
        ' Copies the current combo box selections into form-level fields before any output is
        ' written. The seismic intensity combo box is also read directly further down to decide
        ' which seismic sections appear.
        GroundABC = CobWindABC.Text
        BasicAccelarate = CobSeisDuNB.Text
        DesignGroup = CobJinYuan.Text
        ChangDi = CobChangDi.Text

        '计算过程输出到Word文档
        Dim wordApp As Word.Application
        Try
            ' GetObject with no path returns an already running Word instance. If none is running
            ' it throws, and the Catch starts a new instance with CreateObject instead.
            wordApp = GetObject(, "Word.Application")
        Catch ex As Exception
            wordApp = CreateObject("Word.application")
        End Try
        '创建一个新的word文档
        Dim wordDocuments As Word.Documents = wordApp.Documents
        Dim wordDocument As Word.Document
        wordDocument = wordDocuments.Add()
        ' Shows Word and brings it to the front, so the user can watch the document being filled
        ' in.
        wordApp.Visible = True
        wordApp.Activate()
        Dim newPara As Word.Paragraph
        With wordDocument
            ' Adds the title paragraph and formats it as centered, bold, 28 pt text in the named
            ' font, with 24 pt of space after it.
            newPara = .Content.Paragraphs.Add
            newPara.Range.Text = "料仓设计计算书"
            newPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
            newPara.Range.Font.Bold = True
            newPara.Range.Font.Name = "华文新魏"
            newPara.Range.Font.Size = 28
            newPara.Format.SpaceAfter = 24      '设置段后间距为24磅
            '下一段
            newPara.Range.InsertParagraphAfter()
            InsertTextBold("项目名称：" & Project, wordDocument)
            InsertTextBold("使用标准：" & StandardName, wordDocument)
            InsertTextBold("设计人：" & Designer, wordDocument)
            InsertTextBold("设备位号：" & EquipNum, wordDocument)
            InsertTextBold("设计日期：" & Date.Today, wordDocument)
            DesignTBRein(wordDocument, wordApp)
            InsertEnter(wordDocument)
            InsertTextBold("2. 输入参数", wordDocument)
            MatTable("(1).仓壳筒体分段数据：", MatNameMain, MainL, DeltnMain, Nmain, wordDocument, wordApp)
            MatTable("(2).锥体分段数据：", MatNameBot, HBot, DeltnBot, NBot, wordDocument, wordApp)
            InsertTextNotB("锥体半顶角：" & BotTheta2.ToString & " °", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("(3).仓顶数据：", wordDocument)
            InsertTextNotB("仓顶材料：" & CobMattop.Text, wordDocument)
            InsertTextNotB("仓顶壁厚：" & Txtdeltntop.Text & " mm", wordDocument)
            ' Prints the roof-shape parameter that matches the selected roof type. The cone roof
            ' shows β and the arch roof shows Rn. A flat roof prints neither.
            If RaBCone.Checked Then
                InsertTextNotB("锥顶母线升角β：" & BetaCone.ToString & " °", wordDocument)
            ElseIf RaBArc.Checked Then
                InsertTextNotB("拱顶半径Rn：" & Rn.ToString & " mm", wordDocument)
            End If
            InsertEnter(wordDocument)
            InsertTextBold("(4).支座数据：", wordDocument)
            InsertTextNotB("耳座筋板长度L2：" & TxtL2ear.Text & " mm", wordDocument)
            InsertTextNotB("耳座底板安装尺寸S1：" & TxtS1ear.Text & " mm", wordDocument)
            InsertTextNotB("螺栓中心圆直径：" & TxtDbrn.Text & " mm", wordDocument)
            InsertTextNotB("耳座数量：" & TxtNear.Text & " ", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("(5).物料数据：", wordDocument)
            InsertTextNotB("堆积密度：" & RouDui.ToString & " Kg/m3", wordDocument)
            InsertTextNotB("真密度：" & RouReal.ToString & " Kg/m3", wordDocument)
            InsertTextNotB("安息角：" & TxtAngleAn.Text & " °", wordDocument)
            InsertTextNotB("内摩擦角：" & Posai.ToString & " °", wordDocument)
            InsertTextNotB("物料与仓壁的摩擦角：" & PosaiP.ToString & " °", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("(6).模型示意图：", wordDocument)
            ' Picks the model sketch for the selected roof type. Model sketches are inserted at
            ' scale 0.8, while formula images below use scale 1.
            If RaBCone.Checked Then
                InsertBMP("耳座锥顶", wordDocument, 0.8)
            ElseIf RaBArc.Checked Then
                InsertBMP("耳座拱顶", wordDocument, 0.8)
            ElseIf RaBPlate.Checked Then
                InsertBMP("耳座平顶", wordDocument, 0.8)
            End If
            InsertTextNotB("支座到地面高 Hb = " & Hbrn.ToString & "mm", wordDocument)
            InsertTextNotB("物料堆积高度 Hm = " & Hmat.ToString & "mm", wordDocument)
            InsertTextNotB("环形支座高度 Hs = " & Hsrn.ToString & "mm", wordDocument)
            InsertTextNotB("锥体分段数 Nbot = " & NBot.ToString, wordDocument)
            InsertTextNotB("仓体分段数 Nmain = " & Nmain.ToString, wordDocument)
            ' The total segment count adds one to the cylinder and cone segment counts. For
            ' example, Nmain = 4 and NBot = 2 print N = 7.
            InsertTextNotB("整体分段总数 N = " & (Nmain + NBot + 1).ToString, wordDocument)
            InsertTextNotB("各个计算截面为： 0-0截面(即1-1截面)……" & (Nmain + Nskirt + 1).ToString & "-" & (Nmain + Nskirt + 1).ToString & "截面", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("3. 质量数据计算：", wordDocument)
            InsertEnter(wordDocument)
            InsertTextNotB("料仓部件质量：", wordDocument)
            InsertTextNotB("仓壳筒体质量 = " & Math.Round(MainMsteel, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("仓顶质量 = " & Math.Round(mtop, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("锥体质量 = " & Math.Round(mbot, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("人孔附件质量 = " & Math.Round(Mhtotal, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("仓顶设备重 = " & Math.Round(EquipTop, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("平台扶梯质量 = " & Math.Round(Plattotal, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("保温材料质量 = " & Math.Round(Heattotal, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("内件质量 = " & Math.Round(InMtotal, 3).ToString & "Kg", wordDocument)
            MassTBRein(wordDocument, wordApp)
            InsertEnter(wordDocument)
            InsertTextNotB("料仓操作质量：", wordDocument)
            InsertBMP("7", wordDocument, 1)
            ' Overwrites the shared m0 with its value rounded to 2 decimals. The mmin line below
            ' and any later reader of m0 therefore see the rounded value.
            m0 = Math.Round(m0, 2)
            InsertTextNotB("m0 = " & m0.ToString & "Kg", wordDocument)
            InsertEnter(wordDocument)
            InsertTextNotB("料仓最小质量：", wordDocument)
            InsertBMP("mmin", wordDocument, 1)
            ' The minimum mass is the operating mass minus m02, rounded to whole kilograms. This
            ' value is printed only and not stored.
            InsertTextNotB("mmin = " & Math.Round(m0 - m02, 0).ToString & "Kg", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("4. 地震作用计算：", wordDocument)
            InsertTextNotB("等效质量计算公式：", wordDocument)
            InsertBMP("meq", wordDocument, 1)
            InsertTextNotB("meq = " & Math.Round(MeqHall, 3).ToString & "Kg", wordDocument)
            InsertTextNotB("一阶振型阻尼比： ζ = " & Zita.ToString, wordDocument)
            InsertTextNotB("阻尼调整系数公式：", wordDocument)
            InsertBMP("17", wordDocument, 1)
            ' Computes the damping adjustment factor inline from Zita rather than reading a stored
            ' value. With Zita = 0.05 the numerator is 0, giving η2 = 1. With Zita = 0.02 it is 1
            ' + 0.03/0.094 ≈ 1.319.
            InsertTextNotB("η2 = " & Math.Round(1.0 + (0.05 - Zita) / (0.06 + 1.7 * Zita), 3).ToString, wordDocument)
            InsertTextNotB("料仓总水平地震力：", wordDocument)
            InsertBMP("FE", wordDocument, 1)
            InsertTextNotB(" FE = " & Math.Round(FE, 3).ToString & "N", wordDocument)
            InsertEnter(wordDocument)
            InsertTextNotB("料仓各段水平地震力公式：", wordDocument)
            InsertBMP("13", wordDocument, 1)
            SeisLoadTable(wordDocument, wordApp)
            InsertTextNotB("料仓各截面地震弯矩计算公式：", wordDocument)
            InsertBMP("21", wordDocument, 1)
            ' The empty Then branch means the vertical seismic block is written only when the
            ' intensity text is neither "0.1g" nor "0.15g". The test is an exact string match
            ' against the combo box text.
            If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then
            Else
                InsertTextNotB("垂直地震影响系数最大值：", wordDocument)
                ' Rounds the shared alfvmax to 4 decimals in place, the same pattern used for
                ' SeisFv00, WKesai, A and Ws below.
                alfvmax = Math.Round(alfvmax, 4)
                InsertTextNotB("αvmax = " & alfvmax.ToString, wordDocument)
                InsertTextNotB("裙座底部（0-0截面）垂直地震力：", wordDocument)
                InsertBMP("18", wordDocument, 1)
                SeisFv00 = Math.Round(SeisFv00, 2)
                InsertTextNotB("Fv0-0 = " & SeisFv00.ToString & "N", wordDocument)
                InsertTextNotB("料仓各段集中质量分配的垂直地震力：", wordDocument)
                InsertBMP("19", wordDocument, 1)
                ' Prints SeisFvi element by element for Ntotal entries in newtons with 2 decimals.
                ' The II variant on the next call prints the per-section array SeisFvII.
                InsertArrayNotB("Fv", SeisFvi, Ntotal, "N", 2, wordDocument)
                InsertTextNotB("各计算截面垂直地震力：", wordDocument)
                InsertBMP("20", wordDocument, 1)
                InsertArrayNotBII("Fv", SeisFvII, Ntotal, "N", 2, wordDocument)
                InsertEnter(wordDocument)
            End If

            InsertTextBold("5. 风载荷计算：", wordDocument)
            InsertTextNotB("脉动增大系数：", wordDocument)
            WKesai = Math.Round(WKesai, 4)
            InsertTextNotB("ξ = " & WKesai.ToString, wordDocument)
            InsertTextNotB("料仓各段水平风力计算公式：", wordDocument)
            InsertBMP("26", wordDocument, 1)
            InsertTextNotB("料仓各截面风弯矩计算公式：", wordDocument)
            InsertBMP("28", wordDocument, 1)
            WindLoadTable(wordDocument, wordApp)
            InsertEnter(wordDocument)
            InsertTextBold("6. 最大弯矩计算及主要载荷数据：", wordDocument)
            InsertTextNotB("各截面最大弯矩公式：", wordDocument)
            InsertBMP("31", wordDocument, 1)
            ' The flag passed to MLoadTable follows the same intensity test as the vertical
            ' seismic block. It is True exactly when that block was printed, and False for "0.1g"
            ' and "0.15g".
            If CobSeisDuNB.Text = "0.1g" Or CobSeisDuNB.Text = "0.15g" Then
                MLoadTable(wordDocument, wordApp, False)
            Else
                MLoadTable(wordDocument, wordApp, True)
            End If
            InsertTextNotB("注：表格内各段对应的I-I参数表示第i段底部截面的数值。", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("7. 仓壳圆筒物料载荷计算：", wordDocument)
            InsertTextNotB("特性纵坐标：", wordDocument)
            InsertBMP("33", wordDocument, 1)
            A = Math.Round(A, 3)
            InsertTextNotB("A = " & A.ToString & " mm", wordDocument)
            InsertTextNotB("各截面处垂直压应力公式：", wordDocument)
            InsertBMP("35", wordDocument, 1)
            InsertTextNotB("各截面处水平压应力公式：", wordDocument)
            InsertBMP("36", wordDocument, 1)
            InsertTextNotB("各截面上摩擦力公式：", wordDocument)
            InsertBMP("37", wordDocument, 1)
            MatLoadTable(wordDocument, wordApp)
            InsertTextNotB("仓壳顶雪载荷：", wordDocument)
            InsertBMP("ws", wordDocument, 1)
            Ws = Math.Round(Ws, 2)
            InsertTextNotB("Ws = " & Ws.ToString & "N", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("8. 仓壳圆筒应力计算：", wordDocument)
            InsertTextNotB("各截面处设计压力产生的轴向应力：", wordDocument)
            InsertBMP("sigz1", wordDocument, 1)
            InsertTextNotB("各截面处物料与仓壳圆筒间摩擦力产生的轴向应力：", wordDocument)
            InsertBMP("sigz2", wordDocument, 1)
            InsertTextNotB("各截面处最大弯矩在仓壳圆筒内产生轴向应力：", wordDocument)
            InsertBMP("sigz3", wordDocument, 1)
            InsertTextNotB("各截面处上方料仓壳体重及垂直地震力产生的轴向应力：", wordDocument)
            InsertBMP("sigz4", wordDocument, 1)
            InsertTextNotB("各截面处仓壳圆筒周向（环向）应力：", wordDocument)
            InsertBMP("sigtheta", wordDocument, 1)
            InsertTextNotB("各截面处组合轴向拉应力：", wordDocument)
            InsertBMP("sigz", wordDocument, 1)
            InsertTextNotB("各截面处组合拉应力：", wordDocument)
            InsertBMP("sigzl", wordDocument, 1)
            InsertTextNotB("各截面处组合轴向压应力：", wordDocument)
            InsertBMP("sigzcr", wordDocument, 1)
            InsertTextNotB("组合拉应力校核公式：", wordDocument)
            InsertBMP("sigzlcheck", wordDocument, 1)
            InsertTextNotB("组合压应力校核公式：", wordDocument)
            InsertBMP("sigcrcheck", wordDocument, 1)
            ShellSigZLTable(wordDocument, wordApp)
            ShellSigCrTable(wordDocument, wordApp)
            InsertTextNotB("注：σZ1公式中p使用设计最大外压Po计算。", wordDocument)
            InsertEnter(wordDocument)
            InsertTextBold("9. 锥体应力计算：", wordDocument)
            InsertTextNotB("锥体特性纵坐标公式：", wordDocument)
            InsertBMP("Az", wordDocument, 1)
            InsertTextNotB("物料在锥体计算截面处的锥角高计算公式：", wordDocument)
            InsertBMP("hzc", wordDocument, 1)
            InsertTextNotB("物料对锥体各截面处垂直压应力公式：", wordDocument)
            InsertBMP("pvaa", wordDocument, 1)
            InsertTextNotB("物料对锥体各截面处水平压应力公式：", wordDocument)
            InsertBMP("phaa", wordDocument, 1)
            InsertTextNotB("物料对锥体各截面处的法向压应力公式：", wordDocument)
            InsertBMP("pnaa", wordDocument, 1)
            InsertTextNotB("周向应力公式：", wordDocument)
            InsertBMP("sigthetaaa", wordDocument, 1)
            InsertTextNotB("轴向应力公式：", wordDocument)
            InsertBMP("sigzaa", wordDocument, 1)
            InsertTextNotB("组合应力公式：", wordDocument)
            InsertBMP("sigsigaa", wordDocument, 1)
            InsertTextNotB("组合应力校核公式：", wordDocument)
            InsertBMP("sigcheckaa", wordDocument, 1)
            BotMatTable(wordDocument, wordApp)
            BotStressTable(wordDocument, wordApp)
            InsertEnter(wordDocument)
            InsertTextBold("10. 仓壳顶计算：", wordDocument)


            ' The "(1)" sub-heading appears only for cone and arch roofs. A flat roof goes
            ' straight into the plate checks without it.
            If RaBPlate.Checked = False Then '当仓顶不是平顶时
                InsertTextNotB("(1).仓顶计算：", wordDocument)
            End If
            ' Selects the self-supporting roof checks by exact comparison with the steel style
            ' text. Any other style, including a stiffened roof, takes the Else branch with the
            ' rib checks.
            If CobSteelStyle.Text = "自支承顶" Then
                If RaBCone.Checked Then
                    InsertTextNotB("自支承锥顶厚度计算公式：", wordDocument)
                    InsertBMP("topcone", wordDocument, 1)
                ElseIf RaBArc.Checked Then
                    InsertTextNotB("自支承拱顶厚度计算公式：", wordDocument)
                    InsertBMP("toparc", wordDocument, 1)
                End If
                ' The check is strict, so a calculated thickness equal to the nominal thickness
                ' falls into the red failure branch. Each red message is followed by RecoverBlack
                ' before normal text resumes.
                If deltCaltop < deltntop Then
                    InsertTextNotB("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm < 设计厚度δtn = " & deltntop.ToString & " mm 校核合格", wordDocument)
                Else
                    InsertTextRed("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm > 设计厚度δtn = " & deltntop.ToString & " mm 校核不合格！", wordDocument)
                    RecoverBlack(wordDocument)
                End If
                If RaBCone.Checked Then
                    InsertTextNotB("锥顶周向应力计算公式：", wordDocument)
                    InsertBMP("Sigtopcone", wordDocument, 1)
                ElseIf RaBArc.Checked Then
                    InsertTextNotB("拱顶周向应力计算公式：", wordDocument)
                    InsertBMP("Sigtoparc", wordDocument, 1)
                End If
                ' The allowable stress is SigtopA multiplied by the weld coefficient WeldFi.
                ' Equality again counts as a failure. For example, SigtopA = 113 and WeldFi = 0.85
                ' give an allowable of 96.05 MPa.
                If SigThetaTop < SigtopA * WeldFi Then
                    InsertTextNotB("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa < 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核合格", wordDocument)
                Else
                    InsertTextRed("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa > 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核不合格！", wordDocument)
                    RecoverBlack(wordDocument)
                End If
            Else
                ' The minimum roof thickness is 4.5 mm plus Ctop, and only a nominal thickness
                ' below that is flagged. For example, Ctop = 1 gives 5.5 mm: 5 mm fails and 5.5 mm
                ' passes. Nothing is printed when the check passes.
                If 4.5 + Ctop > deltntop Then
                    InsertTextRed("仓顶设计厚度δtn =" & deltntop.ToString & " mm < 标准规定最小厚度 δmin = " & (4.5 + Ctop).ToString & " mm 校核不合格！", wordDocument)
                    RecoverBlack(wordDocument)
                End If
                If RaBPlate.Checked Then
                    ' For a flat roof, the required section modulus is the CalZx factor for the
                    ' selected plate name times the larger of potop and P0, times Di cubed,
                    ' divided by SigtopA. The same expression is recomputed on the next line to
                    ' print the rounded requirement.
                    If Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA Then
                        InsertTextRed("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", wordDocument)
                        InsertTextRed("所需加强筋最小截面模数：" & Math.Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString & " mm3", wordDocument)
                        RecoverBlack(wordDocument)
                    Else
                        InsertTextNotB("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", wordDocument)
                    End If
                Else
                    InsertTextNotB("仓顶加强筋最大弯矩计算公式：", wordDocument)
                    InsertBMP("Mtopmax", wordDocument, 1)
                    ' Prints Mmaxbeam in exponent format with 3 decimals. The rib passes when
                    ' Wbeam is at least Zminbeam, with the requirement shown to whole mm3.
                    InsertTextNotB("Mmax = " & Mmaxbeam.ToString("E3") & "Nmm", wordDocument)
                    InsertTextNotB("所需加强筋最小截面模数公式：", wordDocument)
                    InsertBMP("Zmin", wordDocument, 1)
                    If Wbeam < Zminbeam Then
                        InsertTextRed("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", wordDocument)
                        InsertTextRed("所需加强筋最小截面模数为Zmin = " & Zminbeam.ToString("F0") & " mm3", wordDocument)
                        RecoverBlack(wordDocument)
                    Else
                        InsertTextNotB("Zmin = " & Zminbeam.ToString("F0") & "mm3", wordDocument)
                        InsertTextNotB("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", wordDocument)
                    End If
                End If

            End If

            InsertEnter(wordDocument)
            ' The roof-to-shell edge angle check applies only to cone and arch roofs.
            If RaBPlate.Checked = False Then
                InsertTextNotB("(2).仓顶与仓体连接处包边角钢计算：", wordDocument)
                InsertTextNotB("仓顶、仓壳圆筒与包边角钢有效截面积之和需满足下式：", wordDocument)
                InsertBMP("Aj", wordDocument, 1)
                InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2", wordDocument)
                InsertTextNotB("所需截面积 Aneed = " & AjAllow.ToString("F0") & "mm2", wordDocument)
                ' The area check passes when the required area is less than or equal to the actual
                ' area. ChBjiaogang only changes the wording, reporting either a welded flat bar
                ' or the angle size from CobLsteel.
                If AjAllow <= Aj Then
                    InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 > 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", wordDocument)
                    If ChBjiaogang.Checked Then
                        InsertTextNotB("采用扁钢焊接包边角钢尺寸合格", wordDocument)
                    Else
                        InsertTextNotB("包边角钢∠" & CobLsteel.Text & "尺寸合格", wordDocument)

                    End If
                    InsertEnter(wordDocument)
                Else
                    InsertTextNotB("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 < 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", wordDocument)
                    If ChBjiaogang.Checked Then
                        InsertTextRed("采用扁钢焊接包边角钢尺寸不合格！", wordDocument)
                        RecoverBlack(wordDocument)
                    Else
                        InsertTextRed("包边角钢∠" & CobLsteel.Text & "尺寸不合格！", wordDocument)
                        RecoverBlack(wordDocument)
                    End If

                End If
            End If

            InsertTextBold("11. 锥体与仓壳圆筒连接处校核计算：", wordDocument)
            InsertTextNotB("仓壳圆筒圆周方向拉力公式：", wordDocument)
            InsertBMP("Ys", wordDocument, 1)
            InsertTextNotB("Ph = " & Phbot.ToString("F4") & " MPa", wordDocument)
            InsertTextNotB("Ys = " & Ysbot.ToString("F1") & " N/mm", wordDocument)
            InsertTextNotB("仓壳锥体母线方向拉力公式：", wordDocument)
            InsertBMP("Y1", wordDocument, 1)
            InsertTextNotB("Pv = " & Pvbot.ToString("F4") & " MPa", wordDocument)
            InsertTextNotB("mc = " & mcbot.ToString("F0") & " Kg", wordDocument)
            InsertTextNotB("Y1 = " & Y1bot.ToString("F1") & " N/mm", wordDocument)
            InsertTextNotB("仓壳锥体圆周方向拉力公式：", wordDocument)
            InsertBMP("Y2", wordDocument, 1)
            InsertTextNotB("Pn = " & Pnbot.ToString("F4") & " MPa", wordDocument)
            InsertTextNotB("Y2 = " & Y2bot.ToString("F1") & " N/mm", wordDocument)
            InsertTextNotB("仓壳锥体有效加强长度公式：", wordDocument)
            InsertBMP("Bn", wordDocument, 1)
            InsertTextNotB("Bn = " & Bnbot.ToString("F1") & " mm", wordDocument)
            InsertTextNotB("仓壳圆筒及裙座有效加强长度公式：", wordDocument)
            InsertBMP("Bc", wordDocument, 1)
            InsertTextNotB("Bc = " & Bcbot1.ToString("F1") & " mm", wordDocument)
            InsertTextNotB("仓壳锥体与仓壳圆筒连接处圆周方向拉力公式：", wordDocument)
            InsertBMP("Q", wordDocument, 1)

            InsertTextNotB("Q = " & Qbot.ToString("F1") & " N", wordDocument)
            ' Qbot's sign chooses between the tension and compression labels. In both cases the
            ' printed allowable value is SiglinkA.
            If Qbot > 0 Then
                InsertTextNotB("Q > 0，许用拉应力 [σ] = " & SiglinkA.ToString("F2") & " MPa", wordDocument)
            Else
                InsertTextNotB("Q < 0，许用压应力 [σ]c = " & SiglinkA.ToString("F2") & " MPa", wordDocument)
            End If

            InsertTextNotB("承压圈区域内所需截面积公式：", wordDocument)
            InsertBMP("Ac", wordDocument, 1)
            InsertTextNotB("Ac = " & Acbot.ToString("F1") & " mm2", wordDocument)
            InsertTextNotB("承压圈区域内实际截面积 Ar = Bc×tc + Bn×tn = " & AcbotReal.ToString("F1") & " mm2", wordDocument)
            ' The joint fails only when the required area exceeds the actual area Ar. The failure
            ' message reports AcbotNeed as the extra stiffening-ring area. Only the passing branch
            ' adds the blank paragraph.
            If Acbot > AcbotReal Then
                InsertTextRed("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 < 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", wordDocument)
                InsertTextRed("锥体与仓体连接部分校核不合格！需要增加加强圈的最小截面面积" & AcbotNeed.ToString("F1") & " mm2", wordDocument)
                RecoverBlack(wordDocument)
            Else
                InsertTextNotB("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 > 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", wordDocument)
                InsertTextNotB("锥体与仓体连接部分校核合格", wordDocument)
                InsertEnter(wordDocument)
            End If

            InsertTextBold("12. 仓壳圆筒稳定性计算：", wordDocument)
            InsertTextNotB("仓壳圆筒设计外压计算公式：", wordDocument)
            InsertBMP("Po", wordDocument, 1)
            InsertTextNotB("Po = " & PDout.ToString("F5") & " MPa", wordDocument)
            InsertTextNotB("仓壳圆筒各段当量高度计算公式：", wordDocument)
            InsertBMP("Hei", wordDocument, 1)
            ' HEi stores cylinder segments after the first Nskirt entries, so He1 to HeNmain are
            ' read from HEi(Nskirt + 1) onward. For example, Nskirt = 1 and Nmain = 3 print
            ' HEi(2), HEi(3) and HEi(4).
            For i As Integer = 1 To Nmain
                InsertTextNotB("He" & i.ToString & " = " & HEi(i + Nskirt).ToString("F1") & " mm", wordDocument)
            Next
            InsertTextNotB("仓壳圆筒总当量高度计算公式：", wordDocument)
            InsertBMP("HE", wordDocument, 1)
            InsertTextNotB("HE = " & HE.ToString("F1") & " mm", wordDocument)
            InsertTextNotB("仓壳圆筒临界许用外压按GB150计算：", wordDocument)
            ' The allowable external pressure is printed as one third of Pcr. The stability check
            ' fails only when PDout is strictly greater than that value.
            InsertTextNotB("[p]cr = " & (Pcr / 3).ToString("F4") & " MPa", wordDocument)
            If PDout > Pcr / 3 Then
                InsertTextRed("设计外压 Po = " & PDout.ToString("F5") & " MPa >  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", wordDocument)
                InsertTextRed("外压稳定性校核不合格！需要设置加强圈", wordDocument)
                RecoverBlack(wordDocument)
            Else
                InsertTextNotB("设计外压 Po = " & PDout.ToString("F5") & " MPa <  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", wordDocument)
                InsertTextNotB("外压稳定性校核合格", wordDocument)
                InsertEnter(wordDocument)
            End If

            ' When stiffening rings are required, lists Krein distances measured down from the
            ' roof joint, taken from HtoTop(1) to HtoTop(Krein).
            If AddRein Then
                InsertTextRed("需设置加强圈数量 n = " & Krein.ToString, wordDocument)
                InsertTextRed("位置为（从筒体与仓顶连接处向下）：", wordDocument)
                For i As Integer = 1 To Krein
                    InsertTextNotB("距离 L" & i.ToString & " = " & HtoTop(i).ToString("F1") & " mm", wordDocument)
                Next
                Dim strstiff As String
                ' Chooses the minimum ring angle size from the inner diameter Di in mm. Up to
                ' 20000 gives ∠100×63×8, above 20000 up to 36000 gives ∠125×80×8, and above 36000
                ' gives ∠150×150×10. For example, Di = 25000 selects ∠125×80×8.
                If Di <= 20000 Then
                    strstiff = "∠100×63×8"
                ElseIf Di > 20000 And Di <= 36000 Then
                    strstiff = "∠125×80×8"
                ElseIf Di > 36000 Then
                    strstiff = "∠150×150×10"
                End If
                InsertTextRed("加强圈最小截面尺寸：" & strstiff, wordDocument)
                RecoverBlack(wordDocument)
            End If

            InsertTextBold("13. 耳式支座计算数据：", wordDocument)
            InsertTextNotB("耳座筋板长度L2：" & TxtL2ear.Text & " mm", wordDocument)
            InsertTextNotB("耳座底板安装尺寸S1：" & TxtS1ear.Text & " mm", wordDocument)
            InsertTextNotB("螺栓中心圆直径：" & TxtDbrn.Text & " mm", wordDocument)
            InsertTextNotB("耳座数量：" & TxtNear.Text & " ", wordDocument)
            ' Repeats the ear-support inputs and prints the per-support load in kN and the shell
            ' moment in kN·m. A red note then tells the user to select and check the supports
            ' against the standard.
            InsertTextNotB("每个耳座的实际载荷 Q = " & Qear.ToString("f2") & " KN", wordDocument)
            InsertTextNotB("耳座处圆筒所受的弯矩 ML = " & MLear.ToString("f2") & " KNm", wordDocument)
            InsertTextRed("请使用以上计算数据依据JBT4712.3-2007《耳式支座》标准进行选用和校核！", wordDocument)
            RecoverBlack(wordDocument)

            '添加页码
            Dim footerrange As Word.PageNumbers = wordDocument.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers
            ' Adds page numbers to the primary footer of the first section. The first argument, 1,
            ' is centered alignment, and the nonzero second argument also numbers the first page.
            footerrange.Add(1, 1)
        End With
        ' Clears this method's references to the document and application. Word stays open with
        ' the finished document for the user.
        wordDocument = Nothing
        wordApp = Nothing
        Me.Cursor = Cursors.Default '设置鼠标恢复原状
    End Sub
End Class
