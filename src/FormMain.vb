''' <summary>
''' The main window: one button per silo form, and an exit button. Closing it ends the program.
''' </summary>
Public Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnSkirt As New Button
    Friend WithEvents BtnEarSupport As New Button
    Friend WithEvents BtnReinCircle As New Button
    Friend WithEvents BtnExit As New Button

    Public Sub New()
        MyBase.New()
        Dim buttons() As Button = {BtnSkirt, BtnEarSupport, BtnReinCircle, BtnExit}
        Dim texts() As String = {"裙座式料仓", "耳式支座料仓", "加强圈支座料仓", "退出"}
        For i As Integer = 0 To 3
            buttons(i).Text = texts(i)
            buttons(i).Location = New Point(40, 24 + 48 * i)
            buttons(i).Size = New Size(200, 36)
            Me.Controls.Add(buttons(i))
        Next
        Me.ClientSize = New Size(280, 224)
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "料仓计算程序"
    End Sub

    ''' <summary>
    ''' Hides the main window and shows the silo form; the silo form's 返回 button and its closing
    ''' bring the main window back.
    ''' </summary>
    Private Sub OpenSilo(ByVal silo As Form)
        Me.Hide()
        silo.Show()
    End Sub

    Private Sub BtnSkirt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSkirt.Click
        ' A closed form is disposed, so the shared skirt form is built again after it was closed.
        If FrmSkirt1.IsDisposed Then FrmSkirt1 = New FrmSkirt
        OpenSilo(FrmSkirt1)
    End Sub

    Private Sub BtnEarSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEarSupport.Click
        OpenSilo(New FrmEarSupport)
    End Sub

    Private Sub BtnReinCircle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReinCircle.Click
        OpenSilo(New FrmReinCircle)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FormMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
