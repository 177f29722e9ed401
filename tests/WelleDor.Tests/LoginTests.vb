''' <summary>
''' Drives FrmLogin against the database. A wrong password shows an error and leaves the main window
''' hidden, and an empty user name is refused with its own message. A good login through Login()
''' shows FrmWelleDor, hides FrmLogin, fills the office labels and sets AllUser's user name and
''' office.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub WrongPasswordIsRefusedAndNoMainWindowOpens()
        Dim shown = Messages(Sub()
                                 ' The main window is hidden first so the later Visible check
                                 ' reflects only this failed attempt.
                                 Forms.FrmWelleDor.Hide()
                                 Forms.FrmLogin.Show()
                                 Forms.FrmLogin.txtUser.Text = "admin"
                                 Forms.FrmLogin.txtPassword.Text = "wrong"
                                 Forms.FrmLogin.BtnLogin.PerformClick()
                             End Sub)
        Assert.Contains(shown, Function(m) m.Contains("Wrong user name or password"))
        Assert.False(Run(Function() Forms.FrmWelleDor.Visible))
        Assert.Contains(Messages(Sub()
                                     Forms.FrmLogin.txtUser.Text = ""
                                     Forms.FrmLogin.BtnLogin.PerformClick()
                                 End Sub), Function(m) m.Contains("Please enter the user name"))
    End Sub

    <Fact>
    Public Sub LoginOpensTheMainWindowWithTheOfficeLinesAndScope()
        Login()
        Run(Sub()
                Assert.True(Forms.FrmWelleDor.Visible)
                Assert.False(Forms.FrmLogin.Visible)
                Assert.Equal("ໂຮງໝໍເມືອງຈັນທະບູລີ", Forms.FrmWelleDor.Label1.Text)
                Assert.Equal("ນະຄອນຫຼວງວຽງຈັນ", Forms.FrmWelleDor.Label4.Text)
                Assert.Equal("admin", WelleDor.AllUser.MUserName)
                Assert.Equal("WD01", WelleDor.AllUser.MDST)
                Assert.True(Forms.FrmLogin.RadioButton1.Checked)
                Assert.Equal("WD01", Forms.FrmLogin.txt_Bk_ID.Text)
            End Sub)
    End Sub
End Class
