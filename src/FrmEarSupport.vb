' Partial Windows Forms form declaring a component container and one screen field.
Partial Public Class FrmEarSupport
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    Private components As System.ComponentModel.IContainer

#End Region

    Private myscr As System.Windows.Forms.Screen
End Class
