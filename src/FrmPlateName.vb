''' <summary>
''' Shows how the shell plates are named: one picture from the Pictures folder.
''' </summary>
Public Class FrmPlateName
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As New PictureBox

    Public Sub New()
        Me.New("钢板命名", "仓壳钢板命名")
    End Sub

    Protected Sub New(ByVal picture As String, ByVal title As String)
        MyBase.New()
        PictureBox1.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Pictures", picture & ".bmp"))
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        Me.Controls.Add(PictureBox1)
        Me.AutoSize = True
        Me.Text = title
    End Sub
End Class

''' <summary>
''' Shows how the cone segments are named.
''' </summary>
Public Class FrmConeName
    Inherits FrmPlateName

    Public Sub New()
        MyBase.New("锥体命名", "锥体分段命名")
    End Sub
End Class
