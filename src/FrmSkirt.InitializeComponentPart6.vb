Option Strict Off
Option Explicit On
Partial Public Class FrmSkirt

    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        CobMatBase.Items.AddRange(New Object() {"Q235B", "5052(LF2)"})
        CobMatBase.Location = New System.Drawing.Point(144, 48)
        CobMatBase.Name = "CobMatBase"
        CobMatBase.Size = New System.Drawing.Size(92, 22)
        CobMatBase.TabIndex = 1
        Label95.Location = New System.Drawing.Point(8, 164)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(132, 16)
        Label95.TabIndex = 48
        Label95.Text = "基础环内径Dib(mm)"
        TxtDiBase.Location = New System.Drawing.Point(144, 160)
        TxtDiBase.Name = "TxtDiBase"
        TxtDiBase.Size = New System.Drawing.Size(88, 23)
        TxtDiBase.TabIndex = 5
        TxtDiBase.Text = ""

        Label96.Location = New System.Drawing.Point(8, 192)
        Label96.Name = "Label96"
        Label96.Size = New System.Drawing.Size(128, 16)
        Label96.TabIndex = 48
        Label96.Text = "基础环外径Dob(mm)"
        TxtDoBase.Location = New System.Drawing.Point(144, 188)
        TxtDoBase.Name = "TxtDoBase"
        TxtDoBase.Size = New System.Drawing.Size(88, 23)
        TxtDoBase.TabIndex = 6
        TxtDoBase.Text = ""

        Label97.Location = New System.Drawing.Point(8, 24)
        Label97.Name = "Label97"
        Label97.Size = New System.Drawing.Size(128, 16)
        Label97.TabIndex = 48
        Label97.Text = "基础环厚度δb(mm)"
        TxtDeltBase.Location = New System.Drawing.Point(144, 20)
        TxtDeltBase.Name = "TxtDeltBase"
        TxtDeltBase.Size = New System.Drawing.Size(88, 23)
        TxtDeltBase.TabIndex = 0
        TxtDeltBase.Text = ""

        Label98.Location = New System.Drawing.Point(8, 220)
        Label98.Name = "Label98"
        Label98.Size = New System.Drawing.Size(120, 16)
        Label98.TabIndex = 48
        Label98.Text = "环边筒距b(mm)"
        TxtbBase.Location = New System.Drawing.Point(144, 216)
        TxtbBase.Name = "TxtbBase"
        TxtbBase.Size = New System.Drawing.Size(88, 23)
        TxtbBase.TabIndex = 7
        TxtbBase.Text = ""

        Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Button4.Location = New System.Drawing.Point(832, 72)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(80, 40)
        Button4.TabIndex = 14
        Button4.Text = "检查数据"
        Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Button5.Location = New System.Drawing.Point(832, 128)
        Button5.Name = "Button5"
        Button5.Size = New System.Drawing.Size(80, 40)
        Button5.TabIndex = 15
        Button5.Text = "开始计算"
        Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Button3.Location = New System.Drawing.Point(968, 16)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(80, 40)
        Button3.TabIndex = 17
        Button3.Text = "保存"

        Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Button6.Location = New System.Drawing.Point(832, 16)
        Button6.Name = "Button6"
        Button6.Size = New System.Drawing.Size(80, 40)
        Button6.TabIndex = 18
        Button6.Text = "打开"
        'RichResults
        Me.RichResults.Font = New System.Drawing.Font("宋体", 9.0!, _
                System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RichResults.Location = New System.Drawing.Point(760, 184)
        Me.RichResults.Name = "RichResults"
        Me.RichResults.Size = New System.Drawing.Size(336, 432)
        Me.RichResults.TabIndex = 19
        Me.RichResults.Text = ""
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(968, 128)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "生成报告"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(968, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "出图系统"
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(1056, 128)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 40)
        Me.Button7.TabIndex = 21
        Me.Button7.Text = "返回"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1064, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(40, 32)
        Me.Button8.TabIndex = 22
        Me.Button8.Text = "Button8"
        Me.Button8.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(776, 96)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(32, 24)
        Me.Button10.TabIndex = 23
        Me.Button10.Text = "Button10"
        Me.Button10.Visible = False
        '
        'FrmSkirt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(1112, 630)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RichResults)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Location = New System.Drawing.Point(150, 80)
        Me.MaximizeBox = False
        Me.Name = "FrmSkirt"
        Me.Text = "料仓计算程序"
        Me.TabControl1.ResumeLayout(False)
        Me.TabP0.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabP1.ResumeLayout(False)
        Me.GpBoxNB.ResumeLayout(False)
        Me.GroupBoxOld.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBoxNew.ResumeLayout(False)
        Me.TabP2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.PanelMat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabP3.ResumeLayout(False)
        Me.GpBoxRTube.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.PanelMatSkirt.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabP4.ResumeLayout(False)
        Me.GpBoxPLname.ResumeLayout(False)
        Me.GpBoxArc.ResumeLayout(False)
        Me.GpBoxCone.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.PanelMatBot.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabP5.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
