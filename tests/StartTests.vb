''' <summary>
''' Checks that start-up and registration read license.ini in the program folder, and that the main
''' window hands over to each silo form. StartForm returns FrmReg1 in three cases: when license.ini
''' is missing, when it holds the current time passed through StrLock with a made-up code, and after
''' a wrong password. The registration form's serial is the disk ID plus the days counted from a
''' fixed start time, and an empty or wrong password leaves the text of license.ini unchanged. The
''' main window hides while a silo form is open and shows again when that form closes, by Button7 or
''' by Close.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsRegistrationWithoutLicense()
        UI.Run(Sub()
                   File.Delete(StartupFile("license.ini"))
                   Assert.Same(FrmReg1, StartForm())
                   File.WriteAllLines(StartupFile("license.ini"), {StrLock(Date.Now.ToString()), "12345"})
                   Assert.Same(FrmReg1, StartForm())
               End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationShowsSerialAndRefusesEmptyOrWrongPassword()
        UI.Run(Sub()
                   FrmReg1.Show()
                   Dim days As Long = DateDiff("d", CDate("2010-1-1 20:33:55"), Date.Now)
                   Assert.Equal((GetHardDiskID() + days).ToString(), FrmReg1.txtbxHarddiskID.Text)
                   Assert.Contains("序列号", FrmReg1.richtxtReg.Text)
                   Dim written As String = File.ReadAllText(StartupFile("license.ini"))
                   FrmReg1.txtbxMima.Text = ""
                   FrmReg1.bnSubmitMima.PerformClick()
                   Assert.Equal({"料仓计算程序注册"}, UI.Boxes.ToArray())
                   ' Adding 1 to the expected password gives an entry that is numeric but wrong.
                   FrmReg1.txtbxMima.Text = (Password(GetHardDiskID() + days) + 1).ToString()
                   FrmReg1.bnSubmitMima.PerformClick()
                   Assert.Equal("", FrmReg1.txtbxMima.Text)
                   Assert.Equal(written, File.ReadAllText(StartupFile("license.ini")))
                   Assert.Same(FrmReg1, StartForm())
                   FrmReg1.Hide()
               End Sub)
    End Sub
End Class

Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowOpensEachSiloFormAndComesBack()
        UI.Run(Sub()
                   FrmMain1.Show()
                   For Each button As Button In {FrmMain1.BtnSkirt, FrmMain1.BtnEarSupport, FrmMain1.BtnReinCircle}
                       button.PerformClick()
                       Assert.False(FrmMain1.Visible)
                       Dim silo As Form = Application.OpenForms.Cast(Of Form).Single(Function(x) x.Visible)
                       C(silo, "Button7").PerformClick()
                       Assert.True(FrmMain1.Visible)
                       Assert.True(silo.IsDisposed)
                   Next
                   FrmMain1.BtnSkirt.PerformClick()
                   Assert.False(FrmMain1.Visible)
                   FrmSkirt1.Close()
                   Assert.True(FrmMain1.Visible)
                   FrmMain1.Hide()
               End Sub)
    End Sub
End Class
