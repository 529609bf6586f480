''' <summary>
''' Shows a data-check text file from the application folder, centred on the primary screen, and
''' deletes that file when the form closes.
''' </summary>
Public Class FrmError
    Inherits System.Windows.Forms.Form

    Dim myscr As Screen

    Private Sub FrmError_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myscr = Screen.PrimaryScreen

        Me.Left = CInt((myscr.WorkingArea.Right - Me.Width) / 2)
        Me.Top = CInt((myscr.WorkingArea.Bottom - Me.Height) / 2)
        Dim sr As System.IO.StreamReader
        ' OpenText throws if the file is absent; the Closing handler removes it after display.
        sr = System.IO.File.OpenText(Application.StartupPath & "\数据检查.ini")
        Dim str As String
        str = sr.ReadToEnd
        RichError.Text = str
        sr.Close()

    End Sub

    Private Sub FrmError_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If System.IO.File.Exists(Application.StartupPath & "\数据检查.ini") Then
            System.IO.File.Delete(Application.StartupPath & "\数据检查.ini")
        End If
    End Sub
End Class
