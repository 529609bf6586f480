' Handles the input events of the skirt form. Option buttons and check boxes switch which group
' boxes, labels and pictures are visible, and combo boxes pull values from lookup routines into
' text boxes. Choosing a roof style re-reads the skirt and bottom segment counts and lengths,
' totals them in element 0 of SkirtL and HBot, and picks a long or short drawing from those
' totals. TxtWbeam is shared by three paths: it is cleared when the steel style changes, filled
' from the chosen steel ID, or computed from the welded angle dimensions. Closing the form by
' either route shows FrmMain1 again.
Imports System.ComponentModel
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires both when a button is checked and when it is unchecked, so the If stops
    ''' the unchecking event of the partner button from undoing the layout. The new option shows
    ''' only GpBoxNB and hides both GroupBoxOld and GroupBoxNew.
    ''' </summary>
    Private Sub RabNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RabNew.CheckedChanged
        If RabNew.Checked Then
            Me.GpBoxNB.Visible = True
            Me.GroupBoxOld.Visible = False
            Me.GroupBoxNew.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the handler above: only GroupBoxOld is shown, and GroupBoxNew stays hidden under
    ''' both options.
    ''' </summary>
    Private Sub RaBOld_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBOld.CheckedChanged
        If RaBOld.Checked Then
            Me.GpBoxNB.Visible = False
            Me.GroupBoxOld.Visible = True
            Me.GroupBoxNew.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ReadBolt must run first, because it fills the Bolt values that the following lines copy into
    ''' the text boxes; reading them before the call would show the previous bolt's data.
    ''' </summary>
    Private Sub CobBoltID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobBoltID.SelectedIndexChanged
        ReadBolt(CobBoltID.Text)
        TxtLkJin.Text = BoltLkJin
        TxtL3.Text = BoltL3
        TxtDeltJin.Text = BoltDeltJin
        TxtDeltGai.Text = BoltDeltGai
        TxtDeltDian.Text = BoltDeltDian
        ' TxtL2Jin has no single source value and is built from BoltB and BoltC joined with +.
        TxtL2Jin.Text = BoltB + BoltC
        TxtL4.Text = BoltL4
        Txtd2.Text = Boltd2
        Txtd3.Text = Boltd3
        ' TxtNJin is reset to 2 on every bolt change, whatever bolt is chosen, which overwrites
        ' any value typed earlier.
        TxtNJin.Text = 2
    End Sub
    ''' <summary>
    ''' Uses Click rather than CheckedChanged, so it runs on a user click but not when code changes
    ''' the option. One choice sets the Fe button in all three pairs (RaBFe/RaBAl, the skirt pair
    ''' and the bottom pair) at once.
    ''' </summary>
    Private Sub RaBMatSelFe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBMatSelFe.Click
        If RaBMatSelFe.Checked Then
            RaBFe.Checked = True
            RaBAl.Checked = False
            RaBFeSkirt.Checked = True
            RaBAlSkirt.Checked = False
            RaBFeBot.Checked = True
            RaBAlBot.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Same as the handler above, with the Al button checked in each of the three pairs.
    ''' </summary>
    Private Sub RaBMatSelAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBMatSelAl.Click
        If RaBMatSelAl.Checked Then
            RaBFe.Checked = False
            RaBAl.Checked = True
            RaBFeSkirt.Checked = False
            RaBAlSkirt.Checked = True
            RaBFeBot.Checked = False
            RaBAlBot.Checked = True
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub
    ''' <summary>
    ''' Runs on every close, including the one from Button7, so FrmMain1 is shown again whenever
    ''' this form closes.
    ''' </summary>
    Private Sub FrmSkirt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmMain1.Show()
    End Sub
    ''' <summary>
    ''' The RTube group box simply follows the check box state.
    ''' </summary>
    Private Sub ChkBoxRtube_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxRtube.CheckedChanged
        If ChkBoxRtube.Checked Then
            Me.GpBoxRTube.Visible = True
        Else : GpBoxRTube.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' ALsteel is refreshed from ReadData on every selection, using the chosen text with the 截面积,
    ''' 规格 and 角钢 names; nothing else in this file reads it.
    ''' </summary>
    Private Sub CobLsteel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobLsteel.SelectedIndexChanged
        ALsteel = ReadData("截面积", "规格", CobLsteel.Text, "角钢")
    End Sub
    ''' <summary>
    ''' Each roof handler (this one, RaBArc and RaBPlate) repeats the same steps: set visibility,
    ''' re-read counts and segment lengths, total them, then choose the drawing. An edit to one
    ''' usually has to be made in all three.
    ''' </summary>
    Private Sub RaBCone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBCone.CheckedChanged
        If RaBCone.Checked Then
            GpBoxCone.Visible = True
            Me.GpBoxArc.Visible = False
            Me.GpBoxPLname.Visible = False
            Me.Label75.Visible = True
            Me.Label74.Visible = True
            TxtWbeam.Visible = True
            Me.TxtNbeam.Visible = True
            Me.Label135.Visible = True
            Me.CobLsteel.Visible = True
            ' Counts and lengths are read again on every switch, so the totals use the current
            ' text rather than values from an earlier switch.
            Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
            NBot = InputTxt(TxtNbot, "锥体分段数")
            SkirtL = DataArray(RichSkirt)
            HBot = DataArray(RichHbot)
            Dim i As Integer
            ' The segment lengths are added into element 0, so the arrays must hold at least
            ' Nskirt + 1 and NBot + 1 elements. A count of zero leaves the totals at 0.
            SkirtL(0) = 0
            For i = 1 To Nskirt
                SkirtL(0) = SkirtL(0) + SkirtL(i)
            Next
            HBot(0) = 0

            For i = 1 To NBot
                HBot(0) = HBot(0) + HBot(i)
            Next
            ' Example: skirt segments of 1000 and 1500 give SkirtL(0)=2500, and a single bottom
            ' segment of 3000 gives HBot(0)=3000, so 2500 < 3000 selects the 短 drawing. Equal
            ' totals fall to the Else branch.
            If SkirtL(0) < HBot(0) Then
                ' Image.FromFile throws if the file is missing from the Pictures folder under the
                ' startup path, and no handler in this method catches it.
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/锥顶短.bmp")
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/锥顶.bmp")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the cone handler, with GpBoxArc shown and the 拱顶 drawings used.
    ''' </summary>
    Private Sub RaBArc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBArc.CheckedChanged
        If RaBArc.Checked Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = False
            GpBoxArc.Visible = True
            Me.Label75.Visible = True
            Me.Label74.Visible = True
            TxtWbeam.Visible = True
            Me.TxtNbeam.Visible = True
            Me.Label135.Visible = True
            Me.CobLsteel.Visible = True
            Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
            NBot = InputTxt(TxtNbot, "锥体分段数")
            SkirtL = DataArray(RichSkirt)
            HBot = DataArray(RichHbot)
            Dim i As Integer
            SkirtL(0) = 0
            For i = 1 To Nskirt
                SkirtL(0) = SkirtL(0) + SkirtL(i)
            Next
            HBot(0) = 0

            For i = 1 To NBot
                HBot(0) = HBot(0) + HBot(i)
            Next
            If SkirtL(0) < HBot(0) Then
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/拱顶短.bmp")
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/拱顶.bmp")
            End If
        End If
    End Sub
    ''' <summary>
    ''' The plate roof shows GpBoxPLname and TxtWbeam but hides TxtNbeam, Label74, Label135 and the
    ''' CobLsteel combo, unlike the other two roof styles.
    ''' </summary>
    Private Sub RaBPlate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBPlate.CheckedChanged
        If RaBPlate.Checked Then
            GpBoxCone.Visible = False
            GpBoxPLname.Visible = True
            GpBoxArc.Visible = False
            Me.Label75.Visible = True
            Me.Label74.Visible = False
            TxtWbeam.Visible = True
            Me.TxtNbeam.Visible = False
            Me.Label135.Visible = False
            Me.CobLsteel.Visible = False
            Nskirt = InputTxt(TxtNSkirt, "裙座分段数")
            NBot = InputTxt(TxtNbot, "锥体分段数")
            SkirtL = DataArray(RichSkirt)
            HBot = DataArray(RichHbot)
            Dim i As Integer
            SkirtL(0) = 0
            For i = 1 To Nskirt
                SkirtL(0) = SkirtL(0) + SkirtL(i)
            Next
            HBot(0) = 0

            For i = 1 To NBot
                HBot(0) = HBot(0) + HBot(i)
            Next
            If SkirtL(0) < HBot(0) Then
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/平顶短.bmp")
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/Pictures/平顶.bmp")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Show is modeless and each click creates a new FrmPlateName, so repeated clicks open separate
    ''' windows while this form stays usable.
    ''' </summary>
    Private Sub BtnPLname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPLname.Click

        Dim fmconePLname As New FrmPlateName()
        fmconePLname.Show()

    End Sub
    ''' <summary>
    ''' Same modeless pattern as BtnPLname: each click opens another FrmConeName.
    ''' </summary>
    Private Sub BtnConeName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConeName.Click

        Dim fmConename As New FrmConeName()
        fmConename.Show()
    End Sub
    Private Sub CobSteelStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSteelStyle.SelectedIndexChanged

        ' Clearing first ensures that a modulus from the previous style is never kept. In the
        ' 扁钢/槽钢/工字钢 branch the box stays empty until a CobSteelID choice refills it.
        TxtWbeam.Text = ""
        If CobSteelStyle.Text = "扁钢" Or CobSteelStyle.Text = "槽钢" Or CobSteelStyle.Text = "工字钢" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Me.Label75.Visible = True
            Me.Label74.Visible = True
            Me.TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = True
            Label140.Visible = True
            CobSteelID.Visible = True

            ' FillCobSteelID takes only the combo and no list, so SteelIDList is replaced with the
            ' IDs for the chosen style just before it is called.
            SteelIDList = ReadSteelID(CobSteelStyle.Text, "名称")
            FillCobSteelID(CobSteelID)
        ElseIf CobSteelStyle.Text = "焊接角钢" Then
            PictureBox7.Visible = True
            PictureBox8.Visible = True
            Label149.Visible = True
            Label145.Visible = True
            Label146.Visible = True
            Label147.Visible = True
            Label148.Visible = True
            TxtLweldL1.Visible = True
            TxtLweldL2.Visible = True
            TxtLweldt1.Visible = True
            TxtLweldt2.Visible = True
            Me.Label75.Visible = True
            Me.Label74.Visible = True
            Me.TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = True
            Label140.Visible = False
            CobSteelID.Visible = False
        ElseIf CobSteelStyle.Text = "输入截面模数" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Me.Label75.Visible = True
            Me.Label74.Visible = True
            Me.TxtNbeam.Visible = True
            TxtWbeam.Visible = True
            TxtWbeam.ReadOnly = False
            Label140.Visible = False
            CobSteelID.Visible = False
        ElseIf CobSteelStyle.Text = "自支承顶" Then
            PictureBox7.Visible = False
            PictureBox8.Visible = False
            Label149.Visible = False
            Label145.Visible = False
            Label146.Visible = False
            Label147.Visible = False
            Label148.Visible = False
            TxtLweldL1.Visible = False
            TxtLweldL2.Visible = False
            TxtLweldt1.Visible = False
            TxtLweldt2.Visible = False
            Me.Label75.Visible = False
            Me.Label74.Visible = False
            Me.TxtNbeam.Visible = False
            TxtWbeam.Visible = False
            Label140.Visible = False
            CobSteelID.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The lookup uses the style combo's text as well as the chosen ID, so it depends on
    ''' CobSteelStyle still holding the style that filled this list.
    ''' </summary>
    Private Sub CobSteelID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSteelID.SelectedIndexChanged

        Dim Woutput As Double = ReadData("截面系数", "名称", CobSteelID.Text, CobSteelStyle.Text)
        TxtWbeam.Text = Woutput.ToString
    End Sub
    ''' <summary>
    ''' When checked, the four manual angle dimension boxes and PictureBox6 are shown and the
    ''' CobLsteel combo and its label are hidden. Unchecking reverses this.
    ''' </summary>
    Private Sub ChBjiaogang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBjiaogang.CheckedChanged
        If ChBjiaogang.Checked Then
            Label141.Visible = True
            Label142.Visible = True
            Label143.Visible = True
            Label144.Visible = True
            TxtJiaoL1.Visible = True
            TxtJiaot1.Visible = True
            TxtJiaoL2.Visible = True
            TxtJiaot2.Visible = True
            PictureBox6.Visible = True
            Label135.Visible = False
            CobLsteel.Visible = False
        Else
            Label141.Visible = False
            Label142.Visible = False
            Label143.Visible = False
            Label144.Visible = False
            TxtJiaoL1.Visible = False
            TxtJiaot1.Visible = False
            TxtJiaoL2.Visible = False
            TxtJiaot2.Visible = False
            PictureBox6.Visible = False
            Label135.Visible = True
            CobLsteel.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The four weld TextChanged handlers are identical, and each reads all four boxes, so the
    ''' result always uses the current values of every dimension. Any change to the formula has to
    ''' be copied to all four.
    ''' </summary>
    Private Sub TxtLweldL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLweldL1.TextChanged

        Dim A1 As Double
        Dim A2 As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim weldW As Double
        Dim L1 As Double = InputTxt(TxtLweldL1, "焊接角钢L1")
        Dim L2 As Double = InputTxt(TxtLweldL2, "焊接角钢L2")
        Dim tS1 As Double = InputTxt(TxtLweldt1, "焊接角钢t1")
        Dim tS2 As Double = InputTxt(TxtLweldt2, "焊接角钢t2")

        ' Plate 1 (width L1, thickness tS1) lies flat at the bottom and plate 2 (height L2,
        ' thickness tS2) stands on it. Heights are measured from the bottom face, so the overall
        ' depth is tS1 + L2.
        A1 = L1 * tS1
        A2 = L2 * tS2
        ' B1 and B2 are each plate's own second moment about its centroid (b·h³/12): the thickness
        ' is cubed for the flat plate and the height for the upright one.
        B1 = L1 * tS1 ^ 3 / 12
        B2 = L2 ^ 3 * tS2 / 12

        ' h1 and h2 are the centroid heights of the two plates above the bottom face.
        Dim h1 As Double = tS1 / 2
        Dim h2 As Double = tS1 + L2 / 2

        ' Guards the division by A1 + A2 below; when both areas are zero the modulus is reported
        ' as 0.
        If A1 = 0 And A2 = 0 Then
            weldW = 0
        Else
            ' WhiteGuo is the combined centroid height. The parallel-axis sum gives the moment of
            ' inertia, which is divided by the larger distance from the centroid to the bottom
            ' (WhiteGuo) or to the top (tS1 + L2), giving the elastic section modulus.
            Dim WhiteGuo As Double = (A1 * h1 + A2 * h2) / (A1 + A2)
            weldW = B1 + A1 * (h1 - WhiteGuo) ^ 2 + B2 + A2 * (h2 - WhiteGuo) ^ 2
            weldW = weldW / Math.Max(Math.Abs(WhiteGuo), Math.Abs(tS1 + L2 - WhiteGuo))
        End If
        ' Example: L1=100, tS1=10, L2=100, tS2=10 gives A1=A2=1000, h1=5, h2=60, WhiteGuo=32.5, an
        ' inertia of about 2354167 and a top distance of 77.5, so TxtWbeam shows 30376.
        TxtWbeam.Text = Math.Round(weldW, 0).ToString
    End Sub
    ''' <summary>
    ''' Copy of TxtLweldL1_TextChanged; keep the two in step.
    ''' </summary>
    Private Sub TxtLweldt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLweldt1.TextChanged
        Dim A1 As Double
        Dim A2 As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim weldW As Double
        Dim L1 As Double = InputTxt(TxtLweldL1, "焊接角钢L1")
        Dim L2 As Double = InputTxt(TxtLweldL2, "焊接角钢L2")
        Dim tS1 As Double = InputTxt(TxtLweldt1, "焊接角钢t1")
        Dim tS2 As Double = InputTxt(TxtLweldt2, "焊接角钢t2")

        A1 = L1 * tS1
        A2 = L2 * tS2
        B1 = L1 * tS1 ^ 3 / 12
        B2 = L2 ^ 3 * tS2 / 12

        Dim h1 As Double = tS1 / 2
        Dim h2 As Double = tS1 + L2 / 2

        If A1 = 0 And A2 = 0 Then
            weldW = 0
        Else
            Dim WhiteGuo As Double = (A1 * h1 + A2 * h2) / (A1 + A2)
            weldW = B1 + A1 * (h1 - WhiteGuo) ^ 2 + B2 + A2 * (h2 - WhiteGuo) ^ 2
            weldW = weldW / Math.Max(Math.Abs(WhiteGuo), Math.Abs(tS1 + L2 - WhiteGuo))
        End If
        TxtWbeam.Text = Math.Round(weldW, 0).ToString
    End Sub
    ''' <summary>
    ''' Copy of TxtLweldL1_TextChanged; keep the two in step.
    ''' </summary>
    Private Sub TxtLweldL2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLweldL2.TextChanged
        Dim A1 As Double
        Dim A2 As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim weldW As Double
        Dim L1 As Double = InputTxt(TxtLweldL1, "焊接角钢L1")
        Dim L2 As Double = InputTxt(TxtLweldL2, "焊接角钢L2")
        Dim tS1 As Double = InputTxt(TxtLweldt1, "焊接角钢t1")
        Dim tS2 As Double = InputTxt(TxtLweldt2, "焊接角钢t2")

        A1 = L1 * tS1
        A2 = L2 * tS2
        B1 = L1 * tS1 ^ 3 / 12
        B2 = L2 ^ 3 * tS2 / 12

        Dim h1 As Double = tS1 / 2
        Dim h2 As Double = tS1 + L2 / 2

        If A1 = 0 And A2 = 0 Then
            weldW = 0
        Else
            Dim WhiteGuo As Double = (A1 * h1 + A2 * h2) / (A1 + A2)
            weldW = B1 + A1 * (h1 - WhiteGuo) ^ 2 + B2 + A2 * (h2 - WhiteGuo) ^ 2
            weldW = weldW / Math.Max(Math.Abs(WhiteGuo), Math.Abs(tS1 + L2 - WhiteGuo))
        End If
        TxtWbeam.Text = Math.Round(weldW, 0).ToString
    End Sub
    ''' <summary>
    ''' Copy of TxtLweldL1_TextChanged; keep the two in step.
    ''' </summary>
    Private Sub TxtLweldt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLweldt2.TextChanged
        Dim A1 As Double
        Dim A2 As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim weldW As Double
        Dim L1 As Double = InputTxt(TxtLweldL1, "焊接角钢L1")
        Dim L2 As Double = InputTxt(TxtLweldL2, "焊接角钢L2")
        Dim tS1 As Double = InputTxt(TxtLweldt1, "焊接角钢t1")
        Dim tS2 As Double = InputTxt(TxtLweldt2, "焊接角钢t2")

        A1 = L1 * tS1
        A2 = L2 * tS2
        B1 = L1 * tS1 ^ 3 / 12
        B2 = L2 ^ 3 * tS2 / 12

        Dim h1 As Double = tS1 / 2
        Dim h2 As Double = tS1 + L2 / 2

        If A1 = 0 And A2 = 0 Then
            weldW = 0
        Else
            Dim WhiteGuo As Double = (A1 * h1 + A2 * h2) / (A1 + A2)
            weldW = B1 + A1 * (h1 - WhiteGuo) ^ 2 + B2 + A2 * (h2 - WhiteGuo) ^ 2
            weldW = weldW / Math.Max(Math.Abs(WhiteGuo), Math.Abs(tS1 + L2 - WhiteGuo))
        End If
        TxtWbeam.Text = Math.Round(weldW, 0).ToString
    End Sub
    ''' <summary>
    ''' Me.Close raises the Closing event, and its handler also calls FrmMain1.Show.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        FrmMain1.Show()
        Me.Close()

    End Sub

End Class
