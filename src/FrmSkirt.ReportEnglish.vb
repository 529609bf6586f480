' Builds a silo design calculation report as a new Word document by driving Word through COM, but
' only after the user confirms a warning prompt. A single click handler runs the whole flow: it
' copies a few combo-box selections into shared fields, opens Word, then emits headings, values,
' formula images and tables in a fixed order through the ModuleWordE and ModuleWord helpers,
' passing the same Document to each (and the Application to the table helpers). The figures come
' from calculation results held in shared variables outside this method, and several of them are
' rounded in place as they are printed. Radio buttons and check boxes decide which sections,
' formula images and pass/fail lines appear, and failed checks are written in red.
Option Strict Off
Option Explicit On
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs start to finish on the UI thread. The report sections appear in the order of the calls
    ''' below, so moving a call moves that part of the report. Nothing in this method saves or
    ''' closes the document; it is left open in Word for the user.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' iret receives the MsgBox answer; i is the counter for both later loops (shell equivalent
        ' heights and stiffening ring positions).
        Dim iret, i As Integer
        Dim oMissing As Object
        Dim doc As Word.Document
        Dim para As Word.Paragraph
        Dim INS As Word.InlineShape
        Dim range As Word.Range
        Dim tabEE As Word.Table
        Dim wordApp As Word.Application

        ' The prompt asks the user to save open Word documents before continuing. Any answer other
        ' than Yes leaves the method before Word is started or any shared value changes.
        iret = MsgBox("本程序有可能导致已打开的Word出现问题，请确认已经保存！最好关闭已打开的文档！确定继续吗？", MsgBoxStyle.YesNo, "料仓计算")

        If iret <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            ' The wait cursor set here is only put back at the end of the With block, once all
            ' output has been written.
            Me.Cursor = Cursors.WaitCursor
            ' Refreshes these shared fields from the current combo-box text before any report
            ' output, so they match what is on screen when the report is built.
            GroundABC = CobWindABC.Text
            BasicAccelarate = CobSeisDuNB.Text
            DesignGroup = CobJinYuan.Text
            ChangDi = CobChangDi.Text

            ' Late-bound COM creation by ProgID; assigning the resulting Object to the typed
            ' Word.Application variable compiles because Option Strict is Off.
            wordApp = CreateObject("Word.application")
            With wordApp
                Dim TotalDoc As Word.Documents = .Documents
                ' A new blank document is added first and Word is then made visible, so the user
                ' can watch the report being filled in.
                doc = TotalDoc.Add
                .Visible = True
            End With
            With doc
                ' The title is formatted directly on its own paragraph (centred, bold, 28 pt Times
                ' New Roman, 24 pt space after). InsertParagraphAfter then opens a fresh paragraph
                ' so the following project lines do not land in the title paragraph.
                para = doc.Content.Paragraphs.Add
                para.Range.Text = "Design Report for Silo"
                para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
                para.Range.Font.Bold = True
                para.Range.Font.Name = "Times New Roman"
                para.Range.Font.Size = 28
                para.Format.SpaceAfter = 24
                para.Range.InsertParagraphAfter()
                ModuleWordE.InsertTextBoldE("Project Name: " & Project, doc)
                ModuleWordE.InsertTextBoldE("Standard Used: " & StandardName, doc)
                ModuleWordE.InsertTextBoldE("Designer: " & Designer, doc)
                ModuleWordE.InsertTextBoldE("Lot Number: " & EquipNum, doc)
                ' Date.Today is converted to text using the current culture. Because its time part
                ' is midnight, the Visual Basic conversion prints only the date.
                ModuleWordE.InsertTextBoldE("Date: " & Date.Today, doc)

                ' The design-data table is built by the helper from doc and wordApp; InsertEnter
                ' afterwards separates it from the input-parameter heading.
                ModuleWordE.DesignTableE(doc, wordApp)
                ModuleWord.InsertEnter(doc)

                ModuleWordE.InsertTextBoldE("2. 输入参数", doc)

                ' 用一个表格说明筒体分段数量、长度、设计壁厚，从上到下依次编号
                ModuleWordE.MatTableE("(1).筒体分段数据：", MatNameMain, MainL, DeltnMain, Nmain, doc, wordApp)
                ' The three segment tables (shell, skirt, cone) use the same call shape: caption,
                ' material names, segment lengths, nominal thicknesses and segment count. The half
                ' apex angle line follows only the skirt and cone tables.
                ModuleWordE.MatTableE("(2).裙座分段数据：", MatNameSkirt, SkirtL, DeltnSkirt, Nskirt, doc, wordApp)
                ModuleWordE.InsertTextNotBE("裙座半顶角：" & AngleSkirt.ToString & " °", doc)
                ModuleWordE.MatTableE("(3).锥体分段数据：", MatNameBot, Hbot, DeltnBot, Nbot, doc, wordApp)
                ModuleWordE.InsertTextNotBE("锥体半顶角：" & BotTheta2.ToString & " °", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("(4).仓顶数据：", doc)
                ModuleWordE.InsertTextNotBE("仓顶材料：" & CobMattop.Text, doc)

                ModuleWordE.InsertTextNotBE("仓顶壁厚：" & Txtdeltntop.Text & " mm", doc)

                ' The roof-type radio buttons choose the extra roof parameter: cone roofs print
                ' the generatrix angle β, arched roofs the radius Rn, and a flat roof prints
                ' neither.
                If (RaBCone.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("锥顶母线升角β：" & BetaCone.ToString & " °", doc)
                ElseIf (RaBArc.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("拱顶半径Rn：" & Rn.ToString & " mm", doc)
                End If

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("(5).物料数据：", doc)
                ModuleWordE.InsertTextNotBE("堆积密度：" & RouDui.ToString & " Kg/m3", doc)
                ModuleWordE.InsertTextNotBE("内摩擦角：" & Posai.ToString & " °", doc)
                ModuleWordE.InsertTextNotBE("物料与仓壁的摩擦角：" & PosaiP.ToString & " °", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("(6).模型示意图：", doc)
                ' The model diagram is chosen by roof type and inserted at scale 0.8, while
                ' formula images elsewhere use 1. If none of the three roof buttons is checked, no
                ' diagram is inserted.
                If (RaBCone.Checked = True) Then
                    ModuleWord.InsertBMP("锥顶", doc, 0.8)
                ElseIf (RaBArc.Checked = True) Then
                    ModuleWord.InsertBMP("拱顶", doc, 0.8)
                ElseIf (RaBPlate.Checked = True) Then
                    ModuleWord.InsertBMP("平顶", doc, 0.8)
                End If

                ModuleWordE.InsertTextNotBE("仓底到地面高 Hb = " & H00.ToString & "mm", doc)
                ModuleWordE.InsertTextNotBE("物料堆积高度 Hm = " & Hmat.ToString & "mm", doc)
                ModuleWordE.InsertTextNotBE("裙座分段数 Nskirt = " & Nskirt.ToString, doc)
                ModuleWordE.InsertTextNotBE("仓体分段数 Nmain = " & Nmain.ToString, doc)
                ' The total section count is Nmain + Nskirt + 1. For example, Nmain = 4 and Nskirt
                ' = 2 gives N = 7, and the next line lists the sections as "0-0 … 7-7".
                ModuleWordE.InsertTextNotBE("整体分段总数 N = " & (Nmain + Nskirt + 1).ToString, doc)
                ModuleWordE.InsertTextNotBE("各个计算截面为： 0-0截面(即1-1截面)……" _
                   & (Nmain + Nskirt + 1).ToString & "-" & (Nmain + Nskirt + 1).ToString & "截面", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("3. 质量数据计算：", doc)
                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextNotBE("料仓部件质量：", doc)
                ' These masses are rounded to 3 decimals only for display; Math.Round returns a
                ' new value and the shared variables keep full precision, unlike m0 below.
                ModuleWordE.InsertTextNotBE("仓壳筒体质量 = " & Math.Round(MainMsteel, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("裙座质量 = " & Math.Round(SkirtMsteel, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("仓顶质量 = " & Math.Round(mtop, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("锥体质量 = " & Math.Round(mbot, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("人孔附件质量 = " & Math.Round(Mhtotal, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("仓顶设备重 = " & Math.Round(EquipTop, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("平台扶梯质量 = " & Math.Round(Plattotal, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("保温材料质量 = " & Math.Round(Heattotal, 3).ToString & "Kg", doc)
                ModuleWordE.InsertTextNotBE("内件质量 = " & Math.Round(InMtotal, 3).ToString & "Kg", doc)
                ModuleWordE.MassTableE(doc, wordApp)
                ModuleWordE.InsertTextNotBE("注：表格内斜杠前表示裙座壳体数据，斜杠后表示锥壳体数据。", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextNotBE("料仓操作质量：", doc)
                ModuleWord.InsertBMP("7", doc, 1)
                ' m0 is overwritten with its 2-decimal value, so every later reader of this shared
                ' variable, including the mmin line below, sees the rounded figure. Math.Round
                ' uses round-half-to-even by default.
                m0 = Math.Round(m0, 2)
                ModuleWordE.InsertTextNotBE("m0 = " & m0.ToString & "Kg", doc)
                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextNotBE("料仓最小质量：", doc)
                ModuleWord.InsertBMP("mmin", doc, 1)
                ' mmin = m0 − m02, rounded to whole kilograms. Example: m0 = 12345.68 and m02 =
                ' 2345.6 give 10000.08, which prints as 10000.
                ModuleWordE.InsertTextNotBE("mmin = " & Math.Round(m0 - m02, 0).ToString & "Kg", doc)
                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("4. 地震作用计算：", doc)

                ModuleWordE.InsertTextNotBE("等效质量计算公式：", doc)
                ModuleWord.InsertBMP("meq", doc, 1)
                ModuleWordE.InsertTextNotBE("meq = " & Math.Round(MeqHall, 3).ToString & "Kg", doc)

                ModuleWordE.InsertTextNotBE("一阶振型阻尼比： ζ = " & Zita.ToString, doc)
                ModuleWordE.InsertTextNotBE("阻尼调整系数公式：", doc)
                ModuleWord.InsertBMP("17", doc, 1)
                ' η2 is calculated here only for printing and is not stored. With ζ = 0.02: 1 +
                ' 0.03 / (0.06 + 0.034) = 1 + 0.03 / 0.094 ≈ 1.319. With ζ = 0.05 the numerator is
                ' 0 and η2 = 1.
                ModuleWordE.InsertTextNotBE("η2 = " & Math.Round(1 + (0.05 - Zita) / (0.06 + 1.7 * Zita), 3).ToString, doc)

                ModuleWordE.InsertTextNotBE("料仓总水平地震力：", doc)
                ModuleWord.InsertBMP("FE", doc, 1)
                ModuleWordE.InsertTextNotBE(" FE = " & Math.Round(FE, 3).ToString & "N", doc)
                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextNotBE("料仓各段水平地震力公式：", doc)
                ModuleWord.InsertBMP("13", doc, 1)
                ModuleWordE.SeisLoadTableE(doc, wordApp)
                ModuleWordE.InsertTextNotBE("料仓各截面地震弯矩计算公式：", doc)
                ModuleWord.InsertBMP("21", doc, 1)
                ' The Then branch is empty on purpose, so the vertical seismic part is written
                ' only when the intensity text is neither "0.1g" nor "0.15g". The comparison is an
                ' exact string match, so any other text, including an empty box, enters the Else
                ' branch. The same test below chooses the MLoadTableE flag, and both tests need to
                ' change together.
                If (CobSeisDuNB.Text = "0.1g") Or (CobSeisDuNB.Text = "0.15g") Then
                Else
                    ModuleWordE.InsertTextNotBE("垂直地震影响系数最大值：", doc)
                    ' alfvmax is rounded to 4 decimals in place, changing the shared value, not
                    ' just what is printed.
                    alfvmax = Math.Round(alfvmax, 4)
                    ModuleWordE.InsertTextNotBE("αvmax = " & alfvmax.ToString, doc)
                    ModuleWordE.InsertTextNotBE("裙座底部（0-0截面）垂直地震力：", doc)
                    ModuleWord.InsertBMP("18", doc, 1)
                    ' SeisFv00 is likewise overwritten with its 2-decimal value before printing.
                    SeisFv00 = Math.Round(SeisFv00, 2)
                    ModuleWordE.InsertTextNotBE("Fv0-0 = " & SeisFv00.ToString & "N", doc)
                    ModuleWordE.InsertTextNotBE("料仓各段集中质量分配的垂直地震力：", doc)
                    ModuleWord.InsertBMP("19", doc, 1)
                    ' Both arrays are printed with Ntotal entries, the unit "N" and 2 decimals.
                    ' SeisFvi holds per-segment values and SeisFvII per-section values, matching
                    ' the two captions.
                    ModuleWord.InsertArrayNotB("Fv", SeisFvi, Ntotal, "N", 2, doc)
                    ModuleWordE.InsertTextNotBE("各计算截面垂直地震力：", doc)
                    ModuleWord.InsertBMP("20", doc, 1)
                    ModuleWord.InsertArrayNotBII("Fv", SeisFvII, Ntotal, "N", 2, doc)
                    ModuleWord.InsertEnter(doc)
                End If

                ModuleWordE.InsertTextBoldE("5. 风载荷计算：", doc)
                ModuleWordE.InsertTextNotBE("脉动增大系数：", doc)
                ' WKesai is rounded to 4 decimals in place before it is printed.
                WKesai = Math.Round(WKesai, 4)
                ModuleWordE.InsertTextNotBE("ξ = " & WKesai.ToString, doc)
                ModuleWordE.InsertTextNotBE("料仓各段水平风力计算公式：", doc)
                ModuleWord.InsertBMP("26", doc, 1)
                ModuleWordE.InsertTextNotBE("料仓各截面风弯矩计算公式：", doc)
                ModuleWord.InsertBMP("28", doc, 1)
                ' The wind load table comes after both formula images, so it follows the
                ' wind-moment formula in the report.
                ModuleWordE.WindLoadTableE(doc, wordApp)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("6. 最大弯矩计算及主要载荷数据：", doc)
                ModuleWordE.InsertTextNotBE("各截面最大弯矩公式：", doc)
                ModuleWord.InsertBMP("31", doc, 1)
                If (CobSeisDuNB.Text = "0.1g") Or (CobSeisDuNB.Text = "0.15g") Then
                    ' False is passed when vertical seismic output was skipped above (intensity
                    ' 0.1g or 0.15g) and True otherwise, which keeps the moment table in step with
                    ' the seismic section.
                    ModuleWordE.MLoadTableE(doc, wordApp, False)
                Else
                    ModuleWordE.MLoadTableE(doc, wordApp, True)
                End If
                ModuleWordE.InsertTextNotBE("注：表格内各段对应的I-I参数表示第i段底部截面的数值。", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("7. 仓壳圆筒物料载荷计算：", doc)
                ModuleWordE.InsertTextNotBE("特性纵坐标：", doc)
                ModuleWord.InsertBMP("33", doc, 1)
                ' A is overwritten with its 3-decimal value, so any later use of A sees the
                ' rounded number.
                A = Math.Round(A, 3)
                ModuleWordE.InsertTextNotBE("A = " & A.ToString & " mm", doc)
                ModuleWordE.InsertTextNotBE("各截面处垂直压应力公式：", doc)
                ModuleWord.InsertBMP("35", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处水平压应力公式：", doc)
                ModuleWord.InsertBMP("36", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面上摩擦力公式：", doc)
                ModuleWord.InsertBMP("37", doc, 1)

                ' The material load table follows all three pressure/friction formula images; the
                ' snow load comes after it.
                ModuleWordE.MatLoadTableE(doc, wordApp)
                ModuleWordE.InsertTextNotBE("仓壳顶雪载荷：", doc)
                ModuleWord.InsertBMP("ws", doc, 1)
                ' Ws is rounded to 2 decimals in place.
                Ws = Math.Round(Ws, 2)
                ModuleWordE.InsertTextNotBE("Ws = " & Ws.ToString & "N", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("8. 仓壳圆筒应力计算：", doc)
                ModuleWordE.InsertTextNotBE("各截面处设计压力产生的轴向应力：", doc)
                ModuleWord.InsertBMP("sigz1", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处物料与仓壳圆筒间摩擦力产生的轴向应力：", doc)
                ModuleWord.InsertBMP("sigz2", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处最大弯矩在仓壳圆筒内产生轴向应力：", doc)
                ModuleWord.InsertBMP("sigz3", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处上方料仓壳体重及垂直地震力产生的轴向应力：", doc)
                ModuleWord.InsertBMP("sigz4", doc, 1)

                ModuleWordE.InsertTextNotBE("各截面处仓壳圆筒周向（环向）应力：", doc)
                ModuleWord.InsertBMP("sigtheta", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处组合轴向拉应力：", doc)
                ModuleWord.InsertBMP("sigz", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处组合拉应力：", doc)
                ModuleWord.InsertBMP("sigzl", doc, 1)
                ModuleWordE.InsertTextNotBE("各截面处组合轴向压应力：", doc)
                ModuleWord.InsertBMP("sigzcr", doc, 1)
                ModuleWordE.InsertTextNotBE("组合拉应力校核公式：", doc)
                ModuleWord.InsertBMP("sigzlcheck", doc, 1)
                ModuleWordE.InsertTextNotBE("组合压应力校核公式：", doc)
                ModuleWord.InsertBMP("sigcrcheck", doc, 1)
                ' Two tables follow the formula images: combined tensile stress checks, then
                ' combined compressive stress checks.
                ModuleWordE.ShellSigZLTableE(doc, wordApp)
                ModuleWordE.ShellSigCrTableE(doc, wordApp)
                ModuleWordE.InsertTextNotBE("注：σZ1公式中p使用设计最大外压Po计算。", doc)

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("9. 锥体应力计算：", doc)
                ModuleWordE.InsertTextNotBE("锥体特性纵坐标公式：", doc)
                ModuleWord.InsertBMP("Az", doc, 1)
                ModuleWordE.InsertTextNotBE("物料在锥体计算截面处的锥角高计算公式：", doc)
                ModuleWord.InsertBMP("hzc", doc, 1)
                ModuleWordE.InsertTextNotBE("物料对锥体各截面处垂直压应力公式：", doc)
                ModuleWord.InsertBMP("pvaa", doc, 1)
                ModuleWordE.InsertTextNotBE("物料对锥体各截面处水平压应力公式：", doc)
                ModuleWord.InsertBMP("phaa", doc, 1)
                ModuleWordE.InsertTextNotBE("物料对锥体各截面处的法向压应力公式：", doc)
                ModuleWord.InsertBMP("pnaa", doc, 1)
                ModuleWordE.InsertTextNotBE("周向应力公式：", doc)
                ModuleWord.InsertBMP("sigthetaaa", doc, 1)
                ModuleWordE.InsertTextNotBE("轴向应力公式：", doc)
                ModuleWord.InsertBMP("sigzaa", doc, 1)
                ModuleWordE.InsertTextNotBE("组合应力公式：", doc)
                ModuleWord.InsertBMP("sigsigaa", doc, 1)
                ModuleWordE.InsertTextNotBE("组合应力校核公式：", doc)
                ModuleWord.InsertBMP("sigcheckaa", doc, 1)

                ' The cone material load table and the cone stress table follow the nine cone
                ' formula images, in that order.
                ModuleWordE.BotMatTableE(doc, wordApp)
                ModuleWordE.BotStressTableE(doc, wordApp)
                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("10. 仓壳顶计算：", doc)
                ' The "(1)" sub-heading is written only for cone and arched roofs. A flat roof's
                ' checks appear directly under heading 10, and its "(2)" edge-angle part is
                ' skipped as well.
                If Not (RaBPlate.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("(1).仓顶计算：", doc)
                End If

                ' The steel-style combo text is compared exactly with the self-supporting roof
                ' option. Any other text, including empty, takes the stiffened-roof path in the
                ' Else branch.
                If (CobSteelStyle.Text = "自支承顶") Then
                    If (RaBCone.Checked = True) Then
                        ModuleWordE.InsertTextNotBE("自支承锥顶厚度计算公式：", doc)
                        ModuleWord.InsertBMP("topcone", doc, 1)
                    ElseIf (RaBArc.Checked = True) Then
                        ModuleWordE.InsertTextNotBE("自支承拱顶厚度计算公式：", doc)
                        ModuleWord.InsertBMP("toparc", doc, 1)
                    End If
                    ' Passes only when the calculated thickness is strictly below the design
                    ' thickness. Example: deltCaltop = 4.3 and deltntop = 6 prints "4.3 mm < 6 mm"
                    ' as passing; an equal value goes to the red branch.
                    If (deltCaltop < deltntop) Then
                        ModuleWordE.InsertTextNotBE("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm < 设计厚度δtn = " & deltntop.ToString & " mm 校核合格", doc)
                    Else
                        ModuleWordE.InsertTextRedE("仓顶厚度δt = " & deltCaltop.ToString("F1") & " mm > 设计厚度δtn = " & deltntop.ToString & " mm 校核不合格！", doc)
                        ' Every red failure line in this method is followed by RecoverBlackE
                        ' before normal text resumes.
                        ModuleWordE.RecoverBlackE(doc)
                    End If
                    If (RaBCone.Checked = True) Then
                        ModuleWordE.InsertTextNotBE("锥顶周向应力计算公式：", doc)
                        ModuleWord.InsertBMP("Sigtopcone", doc, 1)
                    ElseIf (RaBArc.Checked = True) Then
                        ModuleWordE.InsertTextNotBE("拱顶周向应力计算公式：", doc)
                        ModuleWord.InsertBMP("Sigtoparc", doc, 1)
                    End If
                    ' The allowable hoop stress is SigtopA × WeldFi. Example: SigtopA = 113 and
                    ' WeldFi = 0.85 give 96.05 MPa, so σθ = 90.00 passes and 97.00 fails.
                    If (SigThetaTop < SigtopA * WeldFi) Then
                        ModuleWordE.InsertTextNotBE("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa < 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核合格", doc)
                    Else
                        ModuleWordE.InsertTextRedE("周向应力σθ = " & SigThetaTop.ToString("F2") & " MPa > 许用值[σ]tΦ = " & (SigtopA * WeldFi).ToString("F2") & " MPa 校核不合格！", doc)
                        ModuleWordE.RecoverBlackE(doc)
                    End If
                Else
                    ' The minimum roof thickness is 4.5 + Ctop. Example: Ctop = 1 gives 5.5 mm, so
                    ' deltntop = 5 is reported as failing. Only a failure is written here; a pass
                    ' adds no line.
                    If (4.5 + Ctop > deltntop) Then
                        ModuleWordE.InsertTextRedE("仓顶设计厚度δtn =" & deltntop.ToString & " mm < 标准规定最小厚度 δmin = " & (4.5 + Ctop).ToString & " mm 校核不合格！", doc)
                        ModuleWordE.RecoverBlackE(doc)
                    End If
                    If (RaBPlate.Checked = True) Then
                        ' The required section modulus is CalZx(plate name) × max(potop, P0) × Di³
                        ' / SigtopA, so doubling Di raises it eightfold. The same expression is
                        ' calculated again for the message below and rounded to 1 decimal; change
                        ' both together.
                        If (Wbeam < CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA) Then
                            ModuleWordE.InsertTextRedE("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", doc)
                            ModuleWordE.InsertTextRedE("所需加强筋最小截面模数：" & Math.Round(CalZx(CobPLname.Text) * Math.Max(potop, P0) * Di ^ 3 / SigtopA, 1).ToString & " mm3", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        Else
                            ModuleWordE.InsertTextNotBE("平顶加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", doc)
                        End If
                    Else
                        ModuleWordE.InsertTextNotBE("仓顶加强筋最大弯矩计算公式：", doc)
                        ModuleWord.InsertBMP("Mtopmax", doc, 1)
                        ' "E3" prints scientific notation with three decimals, for example
                        ' 1.234E+007.
                        ModuleWordE.InsertTextNotBE("Mmax = " & Mmaxbeam.ToString("E3") & "Nmm", doc)
                        ModuleWordE.InsertTextNotBE("所需加强筋最小截面模数公式：", doc)
                        ModuleWord.InsertBMP("Zmin", doc, 1)
                        ' Zminbeam is printed in both branches, in red with its label when Wbeam
                        ' falls short and as a plain "Zmin =" line when it passes.
                        If (Wbeam < Zminbeam) Then
                            ModuleWordE.InsertTextRedE("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3不合格！", doc)
                            ModuleWordE.InsertTextRedE("所需加强筋最小截面模数为Zmin = " & Zminbeam.ToString("F0") & " mm3", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        Else
                            ModuleWordE.InsertTextNotBE("Zmin = " & Zminbeam.ToString("F0") & "mm3", doc)
                            ModuleWordE.InsertTextNotBE("加强筋" & CobSteelStyle.Text & "<" & CobSteelID.Text & ">截面模数" & Wbeam.ToString & " mm3合格", doc)
                        End If

                    End If
                End If

                ModuleWord.InsertEnter(doc)

                If Not (RaBPlate.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("(2).仓顶与仓体连接处包边角钢计算：", doc)
                    ModuleWordE.InsertTextNotBE("仓顶、仓壳圆筒与包边角钢有效截面积之和需满足下式：", doc)
                    ModuleWord.InsertBMP("Aj", doc, 1)
                    ModuleWordE.InsertTextNotBE("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2", doc)
                    ModuleWordE.InsertTextNotBE("所需截面积 Aneed = " & AjAllow.ToString("F0") & "mm2", doc)
                    ' Passes when the needed area does not exceed the actual area. ChBjiaogang
                    ' decides whether the result is worded for a welded flat-bar edge or for the
                    ' rolled angle named in CobLsteel.
                    If (AjAllow <= Aj) Then
                        ModuleWordE.InsertTextNotBE("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 > 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", doc)
                        If (ChBjiaogang.Checked = True) Then
                            ModuleWordE.InsertTextNotBE("采用扁钢焊接包边角钢尺寸合格", doc)
                        Else
                            ModuleWordE.InsertTextNotBE("包边角钢∠" & CobLsteel.Text & "尺寸合格", doc)
                        End If
                        ModuleWord.InsertEnter(doc)
                    Else
                        ModuleWordE.InsertTextNotBE("实际有效截面积 Aj = " & Aj.ToString("F0") & "mm2 < 所需截面积 Aneed = " & AjAllow.ToString("F0") & " mm2", doc)
                        If (ChBjiaogang.Checked = True) Then
                            ModuleWordE.InsertTextRedE("采用扁钢焊接包边角钢尺寸不合格！", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        Else
                            ModuleWordE.InsertTextRedE("包边角钢∠" & CobLsteel.Text & "尺寸不合格！", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        End If
                    End If

                End If

                ModuleWordE.InsertTextBoldE("11. 锥体与仓壳圆筒连接处校核计算：", doc)
                ModuleWordE.InsertTextNotBE("仓壳圆筒圆周方向拉力公式：", doc)
                ModuleWord.InsertBMP("Ys", doc, 1)

                ' Ph, Pv and Pn print with 4 decimals, the line forces with 1 and mc as whole
                ' kilograms, so the report keeps these precisions and the shared values are
                ' unchanged.
                ModuleWordE.InsertTextNotBE("Ph = " & Phbot.ToString("F4") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("Ys = " & Ysbot.ToString("F1") & " N/mm", doc)

                ModuleWordE.InsertTextNotBE("仓壳锥体母线方向拉力公式：", doc)
                ModuleWord.InsertBMP("Y1", doc, 1)
                ModuleWordE.InsertTextNotBE("Pv = " & Pvbot.ToString("F4") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("mc = " & mcbot.ToString("F0") & " Kg", doc)
                ModuleWordE.InsertTextNotBE("Y1 = " & Y1bot.ToString("F1") & " N/mm", doc)

                ModuleWordE.InsertTextNotBE("仓壳锥体圆周方向拉力公式：", doc)
                ModuleWord.InsertBMP("Y2", doc, 1)
                ModuleWordE.InsertTextNotBE("Pn = " & Pnbot.ToString("F4") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("Y2 = " & Y2bot.ToString("F1") & " N/mm", doc)

                ModuleWordE.InsertTextNotBE("仓壳锥体有效加强长度公式：", doc)
                ModuleWord.InsertBMP("Bn", doc, 1)
                ModuleWordE.InsertTextNotBE("Bn = " & Bnbot.ToString("F1") & " mm", doc)

                ModuleWordE.InsertTextNotBE("仓壳圆筒及裙座有效加强长度公式：", doc)
                ModuleWord.InsertBMP("Bc", doc, 1)
                ModuleWordE.InsertTextNotBE("仓壳圆筒 Bc1 = " & Bcbot1.ToString("F1") & " mm", doc)
                ModuleWordE.InsertTextNotBE("裙座 Bc2 = " & Bcbot2.ToString("F1") & " mm", doc)

                ModuleWordE.InsertTextNotBE("仓壳锥体与仓壳圆筒连接处圆周方向拉力公式：", doc)
                ModuleWord.InsertBMP("Q", doc, 1)
                ModuleWordE.InsertTextNotBE("Q = " & Qbot.ToString("F1") & " N", doc)
                ' The sign of Qbot only chooses the wording (tension when Q > 0, otherwise
                ' compression, including Q = 0). The same SiglinkA value is printed either way.
                If Qbot > 0 Then
                    ModuleWordE.InsertTextNotBE("Q > 0，许用拉应力 [σ] = " & SiglinkA.ToString("F2") & " MPa", doc)
                Else
                    ModuleWordE.InsertTextNotBE("Q < 0，许用压应力 [σ]c = " & SiglinkA.ToString("F2") & " MPa", doc)
                End If

                ModuleWordE.InsertTextNotBE("承压圈区域内所需截面积公式：", doc)
                ModuleWord.InsertBMP("Ac", doc, 1)
                ModuleWordE.InsertTextNotBE("Ac = " & Acbot.ToString("F1") & " mm2", doc)
                ' AcbotReal is printed as already computed; the sum shown in the text is only a
                ' label and is not evaluated here.
                ModuleWordE.InsertTextNotBE("承压圈区域内实际截面积 Ar = Bc1×tc1 + Bc2×tc2 + Bn×tn = " & AcbotReal.ToString("F1") & " mm2", doc)
                ' Fails when the required area exceeds the actual area, and then AcbotNeed is
                ' printed as the minimum extra ring area. Equal areas take the passing branch.
                If (Acbot > AcbotReal) Then
                    ModuleWordE.InsertTextRedE("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 < 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", doc)
                    ModuleWordE.InsertTextRedE("锥体与仓体连接部分校核不合格！需要增加加强圈的最小截面面积" & AcbotNeed.ToString("F1") & " mm2", doc)
                    ModuleWordE.RecoverBlackE(doc)
                Else
                    ModuleWordE.InsertTextNotBE("承压圈区域内实际截面积 Ar = " & AcbotReal.ToString("F1") & "mm2 > 所需截面积 Ac = " & Acbot.ToString("F1") & " mm2", doc)
                    ModuleWordE.InsertTextNotBE("锥体与仓体连接部分校核合格", doc)
                    ModuleWord.InsertEnter(doc)
                End If
                ModuleWordE.InsertTextBoldE("12. 仓壳圆筒稳定性计算：", doc)
                ModuleWordE.InsertTextNotBE("仓壳圆筒设计外压计算公式：", doc)
                ModuleWord.InsertBMP("Po", doc, 1)
                ModuleWordE.InsertTextNotBE("Po = " & PDout.ToString("F5") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("仓壳圆筒各段当量高度计算公式：", doc)
                ModuleWord.InsertBMP("Hei", doc, 1)

                ' HEi is indexed past the skirt segments, so shell segment i reads HEi(i +
                ' Nskirt). With Nskirt = 2, He1 comes from HEi(3) and He4 from HEi(6). If Nmain is
                ' 0, no lines are written.
                For i = 1 To Nmain
                    ModuleWordE.InsertTextNotBE("He" & i.ToString & " = " & HEi(i + Nskirt).ToString("F1") & " mm", doc)
                Next i
                ModuleWordE.InsertTextNotBE("仓壳圆筒总当量高度计算公式：", doc)
                ModuleWord.InsertBMP("HE", doc, 1)
                ModuleWordE.InsertTextNotBE("HE = " & HE.ToString("F1") & " mm", doc)
                ModuleWordE.InsertTextNotBE("仓壳圆筒临界许用外压按GB150计算：", doc)
                ' The allowable external pressure is printed as Pcr / 3. Example: Pcr = 0.0123
                ' gives [p]cr = 0.0041 MPa. It appears with 4 decimals here and with 5 in the
                ' comparison lines.
                ModuleWordE.InsertTextNotBE("[p]cr = " & (Pcr / 3).ToString("F4") & " MPa", doc)
                ' Fails when the design external pressure is strictly greater than Pcr / 3; an
                ' equal value is reported as passing.
                If PDout > (Pcr / 3) Then
                    ModuleWordE.InsertTextRedE("设计外压 Po = " & PDout.ToString("F5") & " MPa >  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", doc)
                    ModuleWordE.InsertTextRedE("外压稳定性校核不合格！需要设置加强圈", doc)
                    ModuleWordE.RecoverBlackE(doc)
                Else
                    ModuleWordE.InsertTextNotBE("设计外压 Po = " & PDout.ToString("F5") & " MPa <  [p]cr = " & (Pcr / 3).ToString("F5") & " MPa", doc)
                    ModuleWordE.InsertTextNotBE("外压稳定性校核合格", doc)
                    ModuleWord.InsertEnter(doc)
                End If

                ' The stiffening-ring listing depends on the shared AddRein flag, not on the
                ' result of the comparison just above. Krein rings are listed with distances
                ' HtoTop(1) to HtoTop(Krein), measured down from the shell-to-roof junction; if
                ' Krein is 0, no distance lines are written.
                If AddRein = True Then
                    ModuleWordE.InsertTextRedE("需设置加强圈数量 n = " & Krein.ToString, doc)
                    ModuleWordE.InsertTextRedE("位置为（从筒体与仓顶连接处向下）：", doc)
                    For i = 1 To Krein
                        ModuleWordE.InsertTextNotBE("距离 L" & i.ToString & " = " & HtoTop(i).ToString("F1") & " mm", doc)
                        ' 之后，输出加强圈尺寸
                    Next i

                    ' The minimum ring angle is chosen from the inner diameter Di. Example: Di =
                    ' 25000 is above 20000 and at most 36000, so ∠125×80×8 is printed.
                    Dim REINNAME As String
                    If Di <= 20000 Then
                        REINNAME = "∠100×63×8"
                    ElseIf Di > 20000 And Di <= 36000 Then
                        REINNAME = "∠125×80×8"
                    ElseIf Di > 36000 Then
                        REINNAME = "∠150×150×10"
                    End If
                    ModuleWordE.InsertTextRedE("加强圈最小截面尺寸：" & REINNAME, doc)
                    ModuleWordE.RecoverBlackE(doc)
                End If

                ModuleWordE.InsertTextBoldE("13. 裙座应力计算：", doc)
                ModuleWordE.InsertTextNotBE("裙座各截面组合应力 σ1 校核公式：", doc)
                ModuleWord.InsertBMP("sig1skirt", doc, 1)
                ModuleWordE.InsertTextNotBE("裙座各截面组合应力 σ2 校核公式：", doc)
                ModuleWord.InsertBMP("sig2skirt", doc, 1)
                ModuleWordE.InsertTextNotBE("裙座各截面面积计算公式：", doc)
                ModuleWord.InsertBMP("Asb", doc, 1)
                ModuleWordE.InsertTextNotBE("裙座各截面模数计算公式：", doc)
                ModuleWord.InsertBMP("Zsb", doc, 1)

                ' The large-opening formulas and dimensions are written only when ChkBoxRtube is
                ' checked. The second manhole's three dimensions appear only when all three are
                ' non-zero.
                If (ChkBoxRtube.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("裙座较大开孔截面组合应力 σ1 校核公式：", doc)
                    ModuleWord.InsertBMP("sig1hh", doc, 1)
                    ModuleWordE.InsertTextNotBE("裙座较大开孔截面组合应力 σ2 校核公式：", doc)
                    ModuleWord.InsertBMP("sig2hh", doc, 1)
                    ModuleWordE.InsertTextNotBE("人孔截面开孔加强管长度：Lm = " & Slm1.ToString & " mm", doc)
                    ModuleWordE.InsertTextNotBE("人孔截面处水平方向最大宽度：bm = " & Sbm1.ToString & " mm", doc)
                    ModuleWordE.InsertTextNotBE("人孔截面开孔加强管厚度：δm = " & Sdeltm1.ToString & " mm", doc)
                    If (Slm2 <> 0 And Sbm2 <> 0 And Sdeltm2 <> 0) Then
                        ModuleWordE.InsertTextNotBE("人孔截面开孔加强管长度：Lm2 = " & Slm2.ToString & " mm", doc)
                        ModuleWordE.InsertTextNotBE("人孔截面处水平方向最大宽度：bm2 = " & Sbm2.ToString & " mm", doc)
                        ModuleWordE.InsertTextNotBE("人孔截面开孔加强管厚度：δm2 = " & Sdeltm2.ToString & " mm", doc)
                    End If
                    ModuleWordE.InsertTextNotBE("裙座h-h截面面积计算公式：", doc)
                    ModuleWord.InsertBMP("Asm", doc, 1)
                    ModuleWordE.InsertTextNotBE("Asm = " & Asm.ToString("E3") & " mm2", doc)
                    ModuleWordE.InsertTextNotBE("裙座h-h截面模数计算公式：", doc)
                    ModuleWord.InsertBMP("Zsm", doc, 1)
                    ModuleWordE.InsertTextNotBE("Zsm = " & Zsm.ToString("E3") & " mm3", doc)
                End If

                ' The same check box selects 1 or 0 for both skirt tables, so the tables include
                ' or leave out the opening section to match the text above.
                If (ChkBoxRtube.Checked = True) Then
                    ModuleWordE.SkirtTableE(doc, wordApp, 1)
                    ModuleWordE.SkirtStressTableE(doc, wordApp, 1)
                Else
                    ModuleWordE.SkirtTableE(doc, wordApp, 0)
                    ModuleWordE.SkirtStressTableE(doc, wordApp, 0)
                End If

                ModuleWord.InsertEnter(doc)
                ModuleWordE.InsertTextBoldE("14. 基础环计算：", doc)
                ModuleWordE.InsertTextNotBE("基础环外径 Dob = " & Dobase.ToString & " mm", doc)
                ModuleWordE.InsertTextNotBE("基础环内径 Dib = " & DiBase.ToString & " mm", doc)
                ModuleWordE.InsertTextNotBE("基础环面积：", doc)
                ModuleWord.InsertBMP("Ab", doc, 1)
                ModuleWordE.InsertTextNotBE("Ab = " & Ab.ToString("E4") & " mm2", doc)
                ModuleWordE.InsertTextNotBE("基础环截面模数：", doc)
                ModuleWord.InsertBMP("Zb", doc, 1)
                ModuleWordE.InsertTextNotBE("Zb = " & Zb.ToString("E4") & " mm3", doc)
                ModuleWordE.InsertTextNotBE("混凝土基础上最大压应力：", doc)
                ModuleWord.InsertBMP("Sigbmax", doc, 1)
                ModuleWordE.InsertTextNotBE("σbmax1 = " & Sigbmax1.ToString("F2") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("σbmax2 = " & Sigbmax2.ToString("F2") & " MPa", doc)
                ModuleWordE.InsertTextNotBE("取较大值，σbmax = " & Sigbmax.ToString("F2") & " MPa", doc)
                ' ChBRib chooses between the ribbed base-ring formulas (b, L, Mx, My, Ms) and the
                ' unribbed thickness formula. It also controls whether sections 15 to 17 are
                ' written further down.
                If (ChBRib.Checked = True) Then
                    ModuleWordE.InsertTextNotBE("基础环外边缘到裙座外壁面距离 b = " & bBase.ToString & " mm", doc)
                    ModuleWordE.InsertTextNotBE("筋板间最大间距 L = " & Lbase.ToString & " mm", doc)
                    ModuleWordE.InsertTextNotBE("力矩：", doc)
                    ModuleWord.InsertBMP("absMx", doc, 1)
                    ModuleWordE.InsertTextNotBE("|Mx| = " & Mx.ToString("F2") & " Nmm", doc)
                    ModuleWordE.InsertTextNotBE("力矩：", doc)
                    ModuleWord.InsertBMP("absMy", doc, 1)
                    ' My is qualified with ModuleVariable here; it is read from that module.
                    ModuleWordE.InsertTextNotBE("|My| = " & ModuleVariable.My.ToString("F2") & " Nmm", doc)
                    ModuleWordE.InsertTextNotBE("矩形板计算力矩：", doc)
                    ModuleWord.InsertBMP("Ms", doc, 1)
                    ModuleWordE.InsertTextNotBE("Ms = " & Ms.ToString("F2") & " Nmm", doc)
                    ModuleWordE.InsertTextNotBE("基础环厚度：", doc)
                    ModuleWord.InsertBMP("deltbyes", doc, 1)
                    ModuleWordE.InsertTextNotBE("δb = " & DeltBaseCal.ToString("F1") & " mm", doc)
                Else
                    ModuleWordE.InsertTextNotBE("无筋板基础环厚度：", doc)
                    ModuleWord.InsertBMP("deltbno", doc, 1)
                    ModuleWordE.InsertTextNotBE("δb = " & DeltBaseCal.ToString("F1") & " mm", doc)
                End If

                ' Passes only when the calculated base-ring thickness is strictly less than the
                ' design thickness DeltBase.
                If (DeltBaseCal < DeltBase) Then
                    ModuleWordE.InsertTextNotBE("基础环计算厚度δb = " & DeltBaseCal.ToString("F1") & " mm < 设计厚度δn = " & DeltBase.ToString & " mm 校核合格", doc)
                Else
                    ModuleWordE.InsertTextRedE("基础环计算厚度δb = " & DeltBaseCal.ToString("F1") & " mm > 设计厚度δn = " & DeltBase.ToString & " mm 校核不合格！", doc)
                    ModuleWordE.RecoverBlackE(doc)
                End If

                If (ChBRib.Checked = True) Then
                    ModuleWord.InsertEnter(doc)
                    ModuleWordE.InsertTextBoldE("15. 地脚螺栓计算：", doc)
                    ModuleWordE.InsertTextNotBE("地脚螺栓材料：" & CobMatBolt.Text & "；", doc)
                    ModuleWordE.InsertTextNotBE("地脚螺栓材料许用应力：[σ]bt = " & SigBoltA.ToString("F1") & " MPa", doc)
                    ModuleWordE.InsertTextNotBE("地脚螺栓最大拉应力：", doc)
                    ModuleWord.InsertBMP("SigBbolt", doc, 1)
                    ModuleWordE.InsertTextNotBE("σB1 = " & SigBolt1.ToString("F3") & " MPa", doc)
                    ModuleWordE.InsertTextNotBE("σB2 = " & SigBolt2.ToString("F3") & " MPa", doc)
                    ModuleWordE.InsertTextNotBE("取较大值，σBmax = " & SigBolt.ToString("F3") & " MPa", doc)
                    ' When SigBolt ≤ 0 only a note is written; bolt sizing and the rib (16) and
                    ' cover-plate (17) sections are left out. The weld heading number below
                    ' depends on this same test.
                    If SigBolt <= 0 Then
                        ModuleWordE.InsertTextNotBE("由于σB <= 0，料仓自身稳定，地脚螺栓设置视具体情况而定。", doc)
                    Else
                        ModuleWordE.InsertTextNotBE("地脚螺栓螺纹小径：", doc)
                        ModuleWord.InsertBMP("d1", doc, 1)
                        ModuleWordE.InsertTextNotBE("d1 = " & DBolt.ToString("F1") & " mm", doc)
                        ' Passes when BoltDmax − BoltCM exceeds the required root diameter.
                        ' Example: BoltDmax = 24, BoltCM = 3 and DBolt = 19 give 21 > 19, which
                        ' passes.
                        If (BoltDmax - BoltCM) > DBolt Then
                            ModuleWordE.InsertTextNotBE("设置" & NBolt.ToString & "个" & CobBoltID.Text & "地脚螺栓，校核合格", doc)
                        Else
                            ModuleWordE.InsertTextRedE("设置" & NBolt.ToString & "个" & CobBoltID.Text & "地脚螺栓，校核不合格！", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        End If
                        ModuleWord.InsertEnter(doc)
                        ModuleWordE.InsertTextBoldE("16. 筋板计算：", doc)
                        ModuleWordE.InsertTextNotBE("筋板材料：" & CobMatJin.Text & "；", doc)
                        ModuleWordE.InsertTextNotBE("筋板材料许用应力：[σ]G = " & SigJinA.ToString("F1") & " MPa；", doc)
                        ModuleWordE.InsertTextNotBE("对应于一个地脚螺栓的筋板数量：n1 = " & NJin.ToString & "；", doc)
                        ModuleWordE.InsertTextNotBE("筋板宽度：L2 = " & L2Jin.ToString & " mm；", doc)
                        ModuleWordE.InsertTextNotBE("筋板长度：Lk = " & LkJin.ToString & " mm；", doc)
                        ModuleWordE.InsertTextNotBE("筋板厚度：δG = " & DeltJin.ToString & " mm；", doc)
                        ModuleWordE.InsertTextNotBE("一个地脚螺栓承受最大拉力：", doc)
                        ModuleWord.InsertBMP("Fbolt", doc, 1)
                        ModuleWordE.InsertTextNotBE("F = " & Fbolt.ToString("F1") & " N；", doc)
                        ModuleWordE.InsertTextNotBE("长细比：", doc)
                        ModuleWord.InsertBMP("lamda", doc, 1)
                        ModuleWordE.InsertTextNotBE("λ = " & Lamda.ToString("F3") & "；", doc)
                        ModuleWordE.InsertTextNotBE("临界长细比：", doc)
                        ModuleWord.InsertBMP("lamdac", doc, 1)
                        ModuleWordE.InsertTextNotBE("λc = " & LamdaC.ToString("F3") & "；", doc)
                        ModuleWordE.InsertTextNotBE("系数：", doc)
                        ModuleWord.InsertBMP("NiuJin", doc, 1)
                        ModuleWordE.InsertTextNotBE("ν = " & NiuJin.ToString("F4") & "；", doc)
                        ' The slenderness comparison only chooses which formula image is shown.
                        ' The printed allowable stress is RcJin in both branches.
                        If (Lamda <= LamdaC) Then
                            ModuleWordE.InsertTextNotBE("筋板许用压应力：", doc)
                            ModuleWord.InsertBMP("sigjinxiao", doc, 1)
                            ModuleWordE.InsertTextNotBE("[σ]c = " & RcJin.ToString("F2") & " MPa；", doc)
                        Else
                            ModuleWordE.InsertTextNotBE("筋板许用压应力：", doc)
                            ModuleWord.InsertBMP("sigjinda", doc, 1)
                            ModuleWordE.InsertTextNotBE("[σ]c = " & RcJin.ToString("F2") & " MPa；", doc)
                        End If
                        ModuleWordE.InsertTextNotBE("筋板压应力：", doc)
                        ModuleWord.InsertBMP("sigG", doc, 1)

                        ' Passes only when the rib compressive stress is strictly below RcJin.
                        If SigJinCr < RcJin Then
                            ModuleWordE.InsertTextNotBE("σG = " & SigJinCr.ToString("F2") & " MPa < [σ]c =" & RcJin.ToString("F2") & " MPa 校核合格", doc)
                        Else
                            ModuleWordE.InsertTextRedE("σG = " & SigJinCr.ToString("F2") & " MPa > [σ]c =" & RcJin.ToString("F2") & " MPa 校核不合格！", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        End If

                        ModuleWord.InsertEnter(doc)
                        ModuleWordE.InsertTextBoldE("17. 盖板计算：", doc)
                        ModuleWordE.InsertTextNotBE("盖板材料：" & CobMatGai.Text & "；", doc)
                        ModuleWordE.InsertTextNotBE("盖板材料许用应力：[σ]z = " & SigGaiA.ToString("F1") & " MPa；", doc)
                        ModuleWordE.InsertTextNotBE("盖板上的地脚螺栓孔直径：d3 = " & d3.ToString & " mm；", doc)
                        ModuleWordE.InsertTextNotBE("盖板厚度：δc = " & DeltGai.ToString & " mm；", doc)
                        ' The pad plate lines appear only with ChBDian checked, and the same box
                        ' chooses the "yes" or "no" variant of the cover-plate stress image below.
                        If ChBDian.Checked = True Then
                            ModuleWordE.InsertTextNotBE("垫板厚度：δz = " & DeltDian.ToString & " mm；", doc)
                            ModuleWordE.InsertTextNotBE("垫板上的地脚螺栓孔直径：d2 = " & d2.ToString & " mm；", doc)
                            ModuleWordE.InsertTextNotBE("垫板宽度：L4 = " & L4.ToString & " mm；", doc)
                        End If
                        ' Split (RaBFen) or ring (RaBHuan) cover plates combined with pad or no
                        ' pad give four possible images. If neither type is checked, no formula
                        ' image is shown, but the stress check is still written.
                        If RaBFen.Checked = True Then
                            If ChBDian.Checked = True Then
                                ModuleWordE.InsertTextNotBE("盖板最大应力：", doc)
                                ModuleWord.InsertBMP("sigzfenyes", doc, 1)
                            Else
                                ModuleWordE.InsertTextNotBE("盖板最大应力：", doc)
                                ModuleWord.InsertBMP("sigzfenno", doc, 1)
                            End If
                        ElseIf RaBHuan.Checked = True Then
                            If ChBDian.Checked = True Then
                                ModuleWordE.InsertTextNotBE("环形盖板最大应力：", doc)
                                ModuleWord.InsertBMP("sigzhuanyes", doc, 1)
                            Else
                                ModuleWordE.InsertTextNotBE("环形盖板最大应力：", doc)
                                ModuleWord.InsertBMP("sigzhuanno", doc, 1)
                            End If
                        End If
                        ' Passes only when SigGai is strictly below the allowable SigGaiA.
                        If SigGai < SigGaiA Then
                            ModuleWordE.InsertTextNotBE("σz = " & SigGai.ToString("F2") & " MPa < [σ]z =" & SigGaiA.ToString("F2") & " MPa 校核合格", doc)
                            ModuleWord.InsertEnter(doc)
                        Else
                            ModuleWordE.InsertTextRedE("σz = " & SigGai.ToString("F2") & " MPa > [σ]z =" & SigGaiA.ToString("F2") & " MPa 校核不合格！", doc)
                            ModuleWordE.RecoverBlackE(doc)
                        End If

                    End If
                End If

                ModuleWord.InsertEnter(doc)
                ' The heading number follows the sections written above: 18 with ribs and SigBolt > 0,
                ' 16 with ribs only, 15 without.
                If ChBRib.Checked = True And SigBolt > 0 Then
                    ModuleWordE.InsertTextBoldE("18. 仓壳圆筒与裙座连接焊缝计算：", doc)
                ElseIf ChBRib.Checked = True Then
                    ModuleWordE.InsertTextBoldE("16. 仓壳圆筒与裙座连接焊缝计算：", doc)
                Else
                    ModuleWordE.InsertTextBoldE("15. 仓壳圆筒与裙座连接焊缝计算：", doc)

                End If
                ' The weld check depends on the joint type: butt joints get one tensile check and
                ' lap joints get the Aw/Zw data and two shear checks. If neither button is
                ' checked, only the heading is written.
                If (RaBduijie.Checked = True) Then '对接接头计算
                    ModuleWordE.InsertTextNotBE("对接接头J-J截面应力校核公式：", doc)
                    ModuleWord.InsertBMP("105", doc, 1)
                    ' 0.72 is 0.6 × K with K = 1.2, which matches the "0.6K[σ]" label. The same
                    ' factor appears in both messages.
                    If (SigJJla > 0.72 * SigJJA) Then
                        ModuleWordE.InsertTextRedE("σ(J-J) = " & SigJJla.ToString("F2") & " MPa > 0.6K[σ] =" & (0.72 * SigJJA).ToString("F2") & " MPa 校核不合格！", doc)
                        ModuleWordE.RecoverBlackE(doc)
                    Else
                        ModuleWordE.InsertTextNotBE("σ(J-J) = " & SigJJla.ToString("F2") & " MPa < 0.6K[σ] =" & (0.72 * SigJJA).ToString("F2") & " MPa 校核合格", doc)
                        ModuleWord.InsertEnter(doc)
                    End If
                ElseIf (RaBdajie.Checked = True) Then ' 搭接接头计算
                    ModuleWordE.InsertTextNotBE("焊接接头抗剪断面面积公式：", doc)
                    ModuleWord.InsertBMP("Aw", doc, 1)
                    ModuleWordE.InsertTextNotBE("Aw = " & Aw.ToString("F1") & " mm2", doc)
                    ModuleWordE.InsertTextNotBE("焊接接头抗剪截面模数公式：", doc)
                    ModuleWord.InsertBMP("Zw", doc, 1)
                    ModuleWordE.InsertTextNotBE("Zw = " & Zw.ToString("F1") & " mm3", doc)
                    ModuleWordE.InsertTextNotBE("搭接接头J-J截面剪应力校核公式（1）：", doc)
                    ModuleWord.InsertBMP("101", doc, 1)
                    ' 0.96 is 0.8 × K with K = 1.2, which matches the "0.8K[σ]" label.
                    If (SigJJjian1 > 0.96 * SigJJA) Then
                        ModuleWordE.InsertTextRedE("σ1(J-J) = " & SigJJjian1.ToString("F2") & " MPa > 0.8K[σ] =" & (0.96 * SigJJA).ToString("F2") & " MPa 校核不合格！", doc)
                        ModuleWordE.RecoverBlackE(doc)
                    Else
                        ModuleWordE.InsertTextNotBE("σ1(J-J) = " & SigJJjian1.ToString("F2") & " MPa < 0.8K[σ] =" & (0.96 * SigJJA).ToString("F2") & " MPa 校核合格", doc)
                        ModuleWord.InsertEnter(doc)
                    End If
                    ModuleWordE.InsertTextNotBE("搭接接头J-J截面剪应力校核公式（2）：", doc)
                    ModuleWord.InsertBMP("102", doc, 1)
                    ' This factor equals 0.8 × 0.9 × 1.2, which matches the "0.8×0.9Kσs" label.
                    ' The limit is taken from SigReL, not SigJJA, and the same literal is repeated
                    ' in both messages.
                    If (SigJJjian2 > 0.8640000000000001 * SigReL) Then
                        ModuleWordE.InsertTextRedE("σ2(J-J) = " & SigJJjian2.ToString("F2") & " MPa > 0.8×0.9Kσs =" & (0.8640000000000001 * SigReL).ToString("F2") & " MPa 校核不合格！", doc)
                        ModuleWordE.RecoverBlackE(doc)
                    Else
                        ModuleWordE.InsertTextNotBE("σ2(J-J) = " & SigJJjian2.ToString("F2") & " MPa < 0.8×0.9Kσs =" & (0.8640000000000001 * SigReL).ToString("F2") & " MPa 校核合格", doc)
                        ModuleWord.InsertEnter(doc)
                    End If
                End If

                ' Page numbers are added to the primary footer of the first section after all
                ' content has been written.
                doc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)
                ' The cursor is put back and Word is brought to the front. The finished document
                ' stays open and unsaved.
                Me.Cursor = Cursors.Default
                wordApp.Activate()
            End With
        End If
    End Sub
End Class
