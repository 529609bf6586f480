''' <summary>
''' Shows the flat roof types that CobPLname lists (序号 …): one picture from the Pictures folder.
''' </summary>
Public Class FrmPlateName
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As New PictureBox

    Public Sub New()
        Me.New("平顶型式", "平顶型式")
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
''' Shows the cone roof types.
''' </summary>
Public Class FrmConeName
    Inherits FrmPlateName

    Public Sub New()
        MyBase.New("锥顶型式", "锥顶型式")
    End Sub
End Class
