''' <summary>
''' Fills two text boxes with HBot and HLBot for indices 1 to NBot, shows the index-0 pair
''' separately, and checks HBot(0) against a minimum height derived from Di, DoBot and BotTheta,
''' turning the values red when it falls outside the tolerance band.
''' </summary>
Public Class FrmCheckBot

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private Sub FrmCheckBot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        '       定位窗体
        With System.Windows.Forms.Screen.PrimaryScreen
            ' Centres the form inside the primary screen's working area.
            Me.Left = (.WorkingArea.Right - Me.Width) / 2
            Me.Top = (.WorkingArea.Bottom - Me.Height) / 2
        End With
        ' Index 0 is left out of the lists and shown in its own boxes below.
        For i = 1 To NBot
            Me.RiT1.AppendText(HBot(i).ToString & vbCr & vbLf)
            Me.RiT2.AppendText(HLBot(i).ToString("f0") & vbCr & vbLf)
        Next
        Me.TxtHbot0.Text = HBot(0).ToString
        Me.TxtHLbot0.Text = HLBot(0).ToString("f0")
        Dim Hmin0 As Double
        ' If Di - DoBot = 20 and Tan(BotTheta / 2) = 1, Hmin0 = 10.0, rounded to one decimal
        ' place.
        Hmin0 = Math.Round((Di - DoBot) / 2 / Tan(BotTheta / 2), 1)
        ' The band is asymmetric: with Hmin0 = 10, HBot(0) = 11.6 is too high and 8.9 too low. The
        ' too-high case keeps Label5's designer text.
        If HBot(0) > Hmin0 + 1.5 Then
            Me.Label5.Visible = True
            Me.TxtHbot0.ForeColor = Drawing.Color.Red
            Me.TxtHLbot0.ForeColor = Drawing.Color.Red
        ElseIf HBot(0) < Hmin0 - 1 Then
            Me.Label5.Text = "高度不匹配"
            Me.Label5.Visible = True
            Me.TxtHbot0.ForeColor = Drawing.Color.Red
            Me.TxtHLbot0.ForeColor = Drawing.Color.Red
        Else
            Me.Label5.Text = "高度正常"
            Me.Label5.ForeColor = Drawing.Color.Black
            Me.Label5.Visible = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
