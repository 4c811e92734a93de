Imports System.Drawing

''' <summary>Change of operator, connection parameters, server lights and the automatic update.</summary>
Public Class OperadorTests

    <Fact>
    Public Sub CambioDeOperador()
        Entrar("admin", "admin")
        ' The wrong password comes first: frmSesion reports it and stays open, and the next step
        ' reuses the same form with the right password.
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.CambioDeOperadorToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmSesion
                                      f.txtUsername.Text = "super"
                                      f.txtPassword.Text = "otra"
                                      f.Button1.PerformClick()
                                  End Sub)
        Assert.Contains(mensajes, Function(m) m.StartsWith("Contraseña inválida"))
        ' login_history is counted after the refused try, so the two rows expected below come only
        ' from the successful change.
        Dim antes = CInt(Valor("select count(*) from login_history"))
        En(Sub()
               Dim f = ZalteTix.My.MyProject.Forms.frmSesion
               f.txtUsername.Text = "super"
               f.txtPassword.Text = "super"
               f.Button1.PerformClick()
           End Sub)
        ' OPname and OPcode now hold the supervisor: the name text and code 2.
        Assert.Equal("Susana, Supervisor", En(Function() OPname))
        Assert.Equal(2, En(Function() OPcode))
        ' A change writes two rows: "out" for the previous operator, code 1, then "in" for the new
        ' one, code 2. The inner query takes the two highest ids, and the outer one lists them
        ' oldest first.
        Assert.Equal(antes + 2, CInt(Valor("select count(*) from login_history")))
        Assert.Equal("1 out,2 in", Valor("select group_concat(concat(cod_operador, ' ', out_in) order by id) from (select * from login_history order by id desc limit 2) h"))
    End Sub

    <Fact>
    Public Sub LosParametrosDeConexionSeGrabanEnDbIni()
        Entrar("admin", "admin")
        ' The working folder is saved here and restored in Finally, because the test switches it
        ' to the program's folder.
        Dim carpeta = Environment.CurrentDirectory
        Try
            ' The program runs from its own folder: it writes .\db.ini and reads it beside the exe.
            Environment.CurrentDirectory = En(Function() ZalteTix.My.MyProject.Application.Info.DirectoryPath)
            Dim mensajes = MensajesDe(Sub()
                                          ZalteTix.My.MyProject.Forms.frmMain.ParámetrosDeConexiónToolStripMenuItem.PerformClick()
                                          Dim f = ZalteTix.My.MyProject.Forms.modificaserver
                                          f.server.Text = "127.0.0.1"
                                          f.port.Text = "3307"
                                          f.user.Text = "zaltetix"
                                          f.password.Text = "clave"
                                          f.database.Text = "zaltetix"
                                          f.server2.Text = "127.0.0.2"
                                          f.server3.Text = "127.0.0.3"
                                          f.txtCodMinorista.Text = "MIN1"
                                          f.Button1.PerformClick()
                                      End Sub)
            Assert.Contains(mensajes, Function(m) m.StartsWith("Grabación exitosa!"))
            ' The file does not hold the user and database names as plain text, yet ReadConfig
            ' returns them, so it turns what is stored back into the typed values.
            Assert.DoesNotContain("zaltetix", IO.File.ReadAllText("db.ini"))
            Dim leido As String() = En(Function() CType(ReadConfig("db.ini"), String()))
            ' The first eight values come back in the order of the form's fields: server, port,
            ' user, password, database, the second and third servers, and the retailer code.
            Assert.Equal({"127.0.0.1", "3307", "zaltetix", "clave", "zaltetix", "127.0.0.2", "127.0.0.3", "MIN1"}, leido.Take(8).ToArray())
            ' A ";" in a value is refused: the file keeps what it held.
            mensajes = MensajesDe(Sub()
                                      Dim f = ZalteTix.My.MyProject.Forms.modificaserver
                                      f.password.Text = "cla;ve"
                                      f.Button1.PerformClick()
                                  End Sub)
            ' A ";" in any field is refused with this message, and the read below shows the file
            ' kept the values it held.
            Assert.Contains("Los datos no pueden contener "";""", mensajes)
            leido = En(Function() CType(ReadConfig("db.ini"), String()))
            Assert.Equal({"127.0.0.1", "3307", "zaltetix", "clave", "zaltetix", "127.0.0.2", "127.0.0.3", "MIN1"}, leido.Take(8).ToArray())
        Finally
            Environment.CurrentDirectory = carpeta
        End Try
    End Sub

    <Fact>
    Public Sub LasLucesDeLosServidores()
        Entrar("admin", "admin")
        En(Sub()
               ZalteTix.My.MyProject.Forms.modificaserver.server.Text = "127.0.0.1"
               ZalteTix.My.MyProject.Forms.modificaserver.server2.Text = "nohay.invalid"
               ZalteTix.My.MyProject.Forms.modificaserver.server3.Text = ""
               ZalteTix.My.MyProject.Forms.frmMain.srv1.BackColor = Color.Red
               ZalteTix.My.MyProject.Forms.frmMain.srv2.BackColor = Color.Green
               ZalteTix.My.MyProject.Forms.frmMain.verifica.Interval = 200
           End Sub)
        ' The loop polls for up to 20 s until both lights show the expected colours. It ends
        ' either way, and the asserts after it decide the result.
        Dim espera = Now.AddSeconds(20)
        While Now < espera And En(Function() ZalteTix.My.MyProject.Forms.frmMain.srv1.BackColor <> Color.Green Or ZalteTix.My.MyProject.Forms.frmMain.srv2.BackColor <> Color.Red)
            Threading.Thread.Sleep(200)
        End While
        ' The servers are blanked and the 10 s interval restored before the colours are read, so
        ' the check stops running every 200 ms.
        En(Sub()
               ZalteTix.My.MyProject.Forms.modificaserver.server.Text = ""
               ZalteTix.My.MyProject.Forms.modificaserver.server2.Text = ""
               ZalteTix.My.MyProject.Forms.frmMain.verifica.Interval = 10000
           End Sub)
        Assert.Equal(Color.Green, En(Function() ZalteTix.My.MyProject.Forms.frmMain.srv1.BackColor))
        Assert.Equal(Color.Red, En(Function() ZalteTix.My.MyProject.Forms.frmMain.srv2.BackColor))
    End Sub

    <Fact>
    Public Sub LaActualizacionAutomaticaDescargaElPrograma()
        Dim carpeta = Environment.CurrentDirectory
        ' Each run gets its own temporary folder, holding the old exe and, under ftp, the new one
        ' to be served.
        Dim trabajo = IO.Path.Combine(IO.Path.GetTempPath(), "zt-actualiza-" & Guid.NewGuid.ToString("N"))
        Dim servidas = IO.Path.Combine(trabajo, "ftp")
        IO.Directory.CreateDirectory(servidas)
        IO.File.WriteAllText(IO.Path.Combine(servidas, "ZalteTix.exe"), "programa nuevo")
        IO.File.WriteAllText(IO.Path.Combine(trabajo, "ZalteTix.exe"), "programa viejo")
        ' python3 runs ftp.py from the test output folder, serving the ftp folder on port 14147
        ' with the given user and password. Each argument is wrapped in quotes so a path with
        ' spaces stays one argument.
        Dim ftp = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Join(" ", {IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "ftp.py"), "14147", "<FTP_USER>", "<FTP_PASSWORD>", servidas}.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False})
        Try
            ' replace into sets the three keys whether or not they already exist. The size 14 is
            ' the length of "programa nuevo", the served exe's text.
            Ejecuta("replace into configuracion (clave, valor) values ('version_admin_nueva', '9900000'), ('tamanio_admin', '14'), ('nombre_exe', 'ZalteTix.exe')")
            ' The one-second sleep gives the FTP server time to start before login.
            Threading.Thread.Sleep(1000)
            ' The update replaces the exe in the current folder, where the old copy sits.
            Environment.CurrentDirectory = trabajo
            ' The licence key would have given the database host; with the key refused, the test gives it.
            En(Sub() MYSQL_HOST = "127.0.0.1")
            Dim mensajes = Entrar("admin", "admin")
            Assert.Contains(mensajes, Function(m) m.StartsWith("El software se ha actualizado"))
            Assert.Equal("programa nuevo", IO.File.ReadAllText(IO.Path.Combine(trabajo, "ZalteTix.exe")))
            ' The old file is kept beside the new one with ".$$$" appended, and the downloaded
            ' file takes the original name.
            Assert.Equal("programa viejo", IO.File.ReadAllText(IO.Path.Combine(trabajo, "ZalteTix.exe.$$$")))
        Finally
            ' Finally removes the three keys, clears MYSQL_HOST, restores the folder and kills the
            ' server, even when an assertion fails.
            Ejecuta("delete from configuracion where clave in ('version_admin_nueva', 'tamanio_admin', 'nombre_exe')")
            En(Sub() MYSQL_HOST = Nothing)
            Environment.CurrentDirectory = carpeta
            ftp.Kill()
        End Try
    End Sub
End Class
