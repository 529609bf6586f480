''' <summary>
''' Shows the user a numeric key and checks a code entered against it. On load, the key is
''' GetHardDiskID plus the days elapsed since a fixed reference date. Load also writes license.ini
''' with the StrLock form of the current time and fills the rich text box from a plain-text file. On
''' submit, that stored time is read back through StrPass and the same key is rebuilt from it. The
''' entered number is compared with Password(key), and on a match license.ini is rewritten with the
''' time and the code before FrmMain1 is shown. Submit depends on the license.ini that load wrote.
''' </summary>
Public Class FrmReg
    Private Sub FrmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pre As Date = "2010-1-1 20:33:55"
        Dim temp As Date = Date.Now
        ' DateDiff with "d" counts day boundaries crossed, so a current date of 2010-1-11 gives
        ' 10.
        Dim DateDff As Long = DateDiff("d", pre, temp)
        Dim licensekey As Long = GetHardDiskID() + DateDff

        Dim licensess As IO.StreamWriter

        Try
            licensess = IO.File.CreateText(Application.StartupPath() + "\license.ini")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        licensess.WriteLine(StrLock(temp.ToString))
        licensess.WriteLine("2010")
        licensess.Close()

        txtbxHarddiskID.Text() = licensekey
        Dim fss As IO.Stream
        Try
            fss = New IO.FileStream(Application.StartupPath() + "\注册方法.txt", IO.FileMode.Open)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        richtxtReg.LoadFile(fss, RichTextBoxStreamType.PlainText)
        fss.Close()

    End Sub

    Private Sub bnSubmitMima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnSubmitMima.Click

        Dim pre As Date = "2010-1-1 20:33:55"
        Dim licensess As IO.StreamReader
        Try
            licensess = IO.File.OpenText(Application.StartupPath() + "\license.ini")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Using the stored time instead of Date.Now keeps the key equal to the one shown at load,
        ' even if the user submits on a later day.
        Dim yanzhengdate As String = StrPass(licensess.ReadLine)
        Dim vilidateday As Date = CDate(yanzhengdate)
        licensess.Close()


        Dim yanzhengint As Long = DateDiff("d", pre, vilidateday)
        Dim licensekey As Long = GetHardDiskID() + yanzhengint
        Dim licenseStream As IO.StreamWriter

        If txtbxMima.Text = "" Then
            MsgBox("注册密码不可为空，请仔细阅读下方获取注册密码的途径。", , "料仓计算程序注册")
        Else
            Dim IDcompare As Long = GetHardDiskID()
            Dim Incode As Long
            Try
                ' The text is converted implicitly to Long here.
                Incode = txtbxMima.Text
            Catch ex As Exception
                MsgBox("输入不正确" + ex.ToString(), , "料仓计算程序注册")
            End Try

            If Incode <> Password(licensekey) Then
                MsgBox("密码错误，不能注册！", , "料仓计算程序注册")
                txtbxMima.Clear()
            Else
                Try
                    licenseStream = IO.File.CreateText(Application.StartupPath() + "\license.ini")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                licenseStream.WriteLine(StrLock(yanzhengdate))
                licenseStream.WriteLine(txtbxMima.Text)
                licenseStream.Close()
                MsgBox("注册成功！", , "料仓计算程序注册")
                Me.Hide()
                FrmMain1.Show()
            End If
        End If


    End Sub

    ''' <summary>
    ''' End stops the whole application whenever this form is disposed.
    ''' </summary>
    Private Sub FrmReg_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        End

    End Sub
End Class
