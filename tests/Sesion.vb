''' <summary>
''' What the tests share: the stand-in's database (to check a job's result, and to start from the
''' seed again), logging in through frmLogin and opening the account form as a user does.
''' </summary>
Public Module Sesion
    Private Const CONEXION As String = "server=127.0.0.1;port=3307;user id=zaltetix;password=zaltetix;database=zaltetix;charset=utf8mb4"

    ''' <summary>Runs the query; valores go as its parameters @p0, @p1, ...</summary>
    Public Function Consulta(ByVal sql As String, ByVal ParamArray valores() As Object) As DataTable
        Dim t As New DataTable
        Using c As New Global.MySql.Data.MySqlClient.MySqlConnection(CONEXION), a As New Global.MySql.Data.MySqlClient.MySqlDataAdapter(Comando(sql, c, valores))
            a.Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>Runs the statement; valores go as its parameters @p0, @p1, ...</summary>
    Public Sub Ejecuta(ByVal sql As String, ByVal ParamArray valores() As Object)
        Using c As New Global.MySql.Data.MySqlClient.MySqlConnection(CONEXION)
            Comando(sql, c, valores).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The first cell of the query's answer (Nothing without rows); valores go as @p0, @p1, ...</summary>
    Public Function Valor(ByVal sql As String, ByVal ParamArray valores() As Object) As String
        Dim t = Consulta(sql, valores)
        If t.Rows.Count = 0 Then Return Nothing
        Return t.Rows(0)(0).ToString
    End Function

    ''' <summary>Opens the connection and binds valores as @p0, @p1, ...</summary>
    Private Function Comando(ByVal sql As String, ByVal c As Global.MySql.Data.MySqlClient.MySqlConnection, ByVal valores() As Object) As Global.MySql.Data.MySqlClient.MySqlCommand
        c.Open()
        Dim cmd As New Global.MySql.Data.MySqlClient.MySqlCommand(sql, c)
        For i = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        Return cmd
    End Function

    ''' <summary>Loads the seed again (stubs/start.sh with ZT_RESEED=1).</summary>
    Public Sub Resembrar()
        Dim raiz = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), "..", "..", "..", ".."))
        Dim p As New ProcessStartInfo("bash", "stubs/start.sh") With {.WorkingDirectory = raiz, .UseShellExecute = False, .RedirectStandardOutput = True}
        p.EnvironmentVariables("ZT_RESEED") = "1"
        Using proceso = Process.Start(p)
            proceso.StandardOutput.ReadToEnd()
            proceso.WaitForExit()
            If proceso.ExitCode <> 0 Then Throw New Exception("stubs/start.sh failed")
        End Using
    End Sub

    ''' <summary>Types user and password into the login form and presses OK; returns the messages shown.</summary>
    Public Function Entrar(ByVal usuario As String, ByVal clave As String) As List(Of String)
        Return MensajesDe(Sub()
                              Dim login = ZalteTix.My.MyProject.Forms.frmLogin
                              login.Show()
                              login.txtUserName.Text = usuario
                              login.txtPassword.Text = clave
                              login.cmdOK.PerformClick()
                          End Sub)
    End Function

    ''' <summary>The account form (frmAltadeCuentas' default instance: use inside En).</summary>
    Public Function Cuentas() As ZalteTix.frmAltadeCuentas
        Return ZalteTix.My.MyProject.Forms.frmAltadeCuentas
    End Function

    ''' <summary>Presses the account form's Grabar (btnGuardarCuenta); returns the messages shown.</summary>
    Public Function Grabar() As List(Of String)
        Return MensajesDe(Sub() Cuentas().btnGuardarCuenta.PerformClick())
    End Function

    ''' <summary>Logs in as operador (seeded with its name as password), opens Cuentas > Admin cuentas (cleared), loads grupo-cuenta as leaving the code field does (none without cuenta) and shows the tab.</summary>
    Public Function AbrirCuenta(Optional ByVal grupo As String = "", Optional ByVal cuenta As String = "", Optional ByVal pestana As Integer = 0, Optional ByVal operador As String = "admin") As ZalteTix.frmAltadeCuentas
        Entrar(operador, operador)
        Return En(Function()
                      ZalteTix.My.MyProject.Forms.frmMain.AdminCuentasToolStripMenuItem.PerformClick()
                      Dim f = Cuentas()
                      f.btnCancelar.PerformClick()
                      f.cmbGrupo.Text = grupo
                      f.txtCodCuenta.Text = cuenta
                      f.txtCodCuenta_LostFocus(f.txtCodCuenta, EventArgs.Empty)
                      f.sstab2.SelectedIndex = pestana
                      Return f
                  End Function)
    End Function
End Module
