''' <summary>Log in through frmLogin against the web service stand-in.</summary>
Public Class LoginTests
    <Fact>
    Public Sub UnOperadorDelSeedEntraYVeLaVentanaPrincipal()
        Entrar("admin", "admin")
        Assert.True(En(Function() ZalteTix.My.MyProject.Forms.frmMain.Visible))
        Assert.Contains("Operador: Administrador", En(Function() ZalteTix.My.MyProject.Forms.frmMain.Text))
        ' The precarga lists reach the forms: the account form's state combo is filled.
        Assert.Contains("HABILITADO", En(Function()
                                              ZalteTix.My.MyProject.Forms.frmMain.AdminCuentasToolStripMenuItem.PerformClick()
                                              Return ZalteTix.My.MyProject.Forms.frmAltadeCuentas.cmbEstado.Items.Cast(Of Object).Select(Function(i) i.ToString).ToList()
                                          End Function))
    End Sub

    <Fact>
    Public Sub UnaClaveEquivocadaSeRechaza()
        En(Sub() ZalteTix.My.MyProject.Forms.frmMain.Visible = False)
        Dim mensajes = Entrar("admin", "otra")
        Assert.Contains(mensajes, Function(m) m.StartsWith("Contraseña inválida"))
        Assert.False(En(Function() ZalteTix.My.MyProject.Forms.frmMain.Visible))
    End Sub

    <Fact>
    Public Sub ElServicioCorreLasConsultasDelCliente()
        ' The rule the jobs rest on: OpenRS gives the rows of the client's SELECT, and a bad
        ' statement gives -1 from mysql_execute instead of a fault.
        Dim tabla As New DataTable
        En(Sub() OpenRS(tabla, "select cod_grupo, cod_cuenta from cuentas where cod_grupo = '001' and cod_cuenta = '0001'"))
        Assert.Equal(1, tabla.Rows.Count)
        Assert.Equal("0001", tabla.Rows(0)("cod_cuenta").ToString)
        Assert.Equal(-1, En(Function() mysql_execute("update tabla_que_no_existe set x = 1")))
        ' A call that does not reach the service is told to the user, not shown as an empty result.
        Dim url = En(Function() WebService.Url)
        Dim mensajes = MensajesDe(Sub()
                                      WebService.Url = "http://127.0.0.1:1/Admin/Admin.asmx"
                                      OpenRS(tabla, "select cod_grupo from cuentas")
                                      WebService.Url = url
                                  End Sub)
        Assert.Contains(mensajes, Function(m) m.StartsWith("No se pudo consultar el servidor"))
    End Sub
End Class
