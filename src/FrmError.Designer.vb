Partial Public Class FrmError
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents RichError As System.Windows.Forms.RichTextBox
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.RichError = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RichError
        '
        Me.RichError.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RichError.Location = New System.Drawing.Point(8, 4)
        Me.RichError.Name = "RichError"
        Me.RichError.Size = New System.Drawing.Size(204, 362)
        Me.RichError.TabIndex = 0
        Me.RichError.Text = ""
        '
        'FrmError
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(220, 372)
        Me.Controls.Add(Me.RichError)
        Me.MaximizeBox = False
        Me.Name = "FrmError"
        Me.Text = "以下数据输入有误"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
