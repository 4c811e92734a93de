Public Class InicioTests
    <Fact>
    Public Sub ElInicioRechazaLaLlaveYDejaUsableElLogin()
        ' The start itself (Programa) shows frmLogin; the refusing key makes it show its message.
        Dim login = En(Function() ZalteTix.My.MyProject.Forms.frmLogin)
        Assert.True(En(Function() login.cmdOK.Enabled And login.txtUserName.Enabled And login.txtPassword.Enabled))
        Assert.NotEmpty(En(Function() MensajesDelInicio))
    End Sub
End Class
