''' <summary>
''' Authenticates an operator against a web service and then hands control to the main form. On load
''' it reads connection settings, either from a config file or from a device string, and builds the
''' web service URL from the third host. Clicking OK, or pressing Enter in the password box, logs in
''' with one retry against a backup URL and enforces a minimum application version. It then copies
''' the returned operator and retailer data into shared globals, preloads data, reveals frmMain and
''' hides this form. A timer keeps this form's three status labels in step with those on frmMain.
''' </summary>
Public Class frmLogin
    Dim leido As Boolean

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Flags are reset up front so a failed attempt does not keep values from an earlier one;
        ' op_mayorista is cleared again on each failing exit.
        op_mayorista = False
        flag_actualizando = False
        ' When the transformed password equals a fixed value, the server settings form opens
        ' instead and no web login happens.
        If SimpleCrypt(txtPassword.Text) = "íáîõ¶¸³²" Then
            modificaserver.Show()
            Debug.Print("CLAVE SUPER USUARIO DETECTADA")
            Exit Sub
        Else
            Dim noconect As Boolean = True
            Dim finvers As Boolean

            Try
                Try
                    ' Turning off Expect 100-Continue makes requests send their body at once; a
                    ' failure to set it is ignored.
                    System.Net.ServicePointManager.Expect100Continue = False
                Catch ex As Exception
                    'error
                End Try

                Try
                    ' The client version is sent as "V: major.minor.revision", e.g. "V: 2.3.4". If
                    ' this call throws, the URL is switched to the backup setting and the same
                    ' call is tried once more; the URL stays switched afterwards.
                    login = WebService.Login(txtUserName.Text, txtPassword.Text, codminorista, "V: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision)
                    noconect = False
                Catch ex As Exception
                    'error
                    ' Algo sucede con esta llamada 
                    ' para commpletar la transacción, lanzo de nuevo
                    WebService.Url = My.MySettings.Default.Admin_Web_Respaldo  ' URL DEL SERVICIO WEB
                    Try
                        login = WebService.Login(txtUserName.Text, txtPassword.Text, codminorista, "V: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision)
                        noconect = False
                    Catch ex2 As Exception
                    End Try
                End Try

                ' noconect stays True only when both attempts threw.
                If noconect = True Then
                    MsgBox("No tiene conexión con el Servidor, por favor verifique su conexión a internet", MsgBoxStyle.Exclamation, "Login")
                    Exit Sub
                End If

                ' The minimum version is read by position: characters 1-2 are the major, 3-4 the
                ' minor and 5-7 the revision, so "0203005" gives 2, 3 and 5. The fields are
                ' compared in that order, and a later field only counts when the earlier ones are
                ' equal.
                Dim CadenaVersion As String = login.version_admin_min
                Debug.Print(CadenaVersion)
                Debug.Print(Val(Mid(CadenaVersion, 1, 2) > My.Application.Info.Version.Major))
                Debug.Print(Val(Mid(CadenaVersion, 1, 2) = My.Application.Info.Version.Major))

                If Val(Mid(CadenaVersion, 1, 2) > My.Application.Info.Version.Major) Then
                    ' La version es MENOR y DEBE SER ACTUALIZADA
                    finvers = True
                Else
                    If Val(Mid(CadenaVersion, 1, 2) = My.Application.Info.Version.Major) Then

                        If Val(Mid(CadenaVersion, 3, 2) > My.Application.Info.Version.Minor) Then
                            ' La version es MENOR y DEBE SER ACTUALIZADA
                            finvers = True
                        ElseIf Val(Mid(CadenaVersion, 3, 2) = My.Application.Info.Version.Minor) Then
                            If Val(Mid(CadenaVersion, 5, 3) > My.Application.Info.Version.Revision) Then
                                ' La version es MENOR y DEBE SER ACTUALIZADA
                                finvers = True
                            End If
                        End If
                    End If
                End If

                ' An outdated client never reaches the credential check; actualizacion(1) is
                ' called and this form stays shown.
                If (finvers = True) Then

                    MsgBox("Usted esta utilizando una versión de Admin demasiado antígua, presione Aceptar para actualizar")
                    actualizacion(1)
                    Exit Sub
                End If

                ' A result of -3 rejects the credentials, while -4 further down only warns and the
                ' login still completes.
                If login.resultcode = -3 Then
                    MsgBox("Contraseña inválida  o el nombre de usuario no existe, inténtelo nuevamente", MsgBoxStyle.Exclamation, "Login")
                    Me.txtPassword.Focus()
                    op_mayorista = False
                    Exit Sub
                End If

                ' Marks the third status label on frmMain; the timer below copies it onto this
                ' form.
                frmMain.srv3.Text = "C"

                C_minorista = login.MinCodigo
                op_mayorista = login.OpMayorista
                minorista_horarios = login.minorista_horarios
                op_mayorista = login.OpMayorista  '2 para fav () plusvalor
                Codigo_grupo = login.CodigoGrupo
                ' Minorista_loged is blank when the returned retailer code is empty or only
                ' spaces.
                If C_minorista.Trim <> "" Then
                    Codigo_grupo = login.CodigoGrupo
                    Minorista_loged = C_minorista
                Else
                    Minorista_loged = ""
                End If
                Minorista = login.MinNombre
                derechos = login.derechos
                OP_sql_gr = login.OpSqlGr
                OP_sql_mi = login.OpSqlMi
                OPname = login.OpNombre
                OPcode = login.OpCodigo

                If login.resultcode = -4 Then
                    MsgBox("usuario mal creado, no tiene perfil de seguridad asignado")
                End If
            Catch exGeneral As Exception
                ' Any exception from the steps above ends the attempt with a generic message.
                MsgBox("Error al validar el usuario, inténtelo nuevamente", MsgBoxStyle.Exclamation, "Login")
                op_mayorista = False
                Exit Sub
            End Try

        End If

        ' Version and operator name are appended to frmMain's existing title.
        frmMain.Text = frmMain.Text & " | V: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision & " | Operador: " & OPname
        OK = True

        Try
            ' A preload failure is reported but does not stop the handoff to frmMain.
            precarga = WebService.Precarga(login.OpCodigo, login.OpSqlGr, login.OpSqlMi)
        Catch ex As Exception
            MsgBox("Error al precargar datos")
        End Try

        frmMain.Visible = True
        Me.Hide()
        ' Called with 0 after a successful login, whereas the outdated-version branch passes 1.
        actualizacion(0)
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Variable As String
        leido = False
        Dim key_depurado As String = "depurado="
        Dim key_akee As String = "akee="
        Dim carga As String
        OK = False

        Dim i As Integer = 1
        Dim eliqueta As String = ""
        Dim cadenaAplicacion As String

        ' Environ(i) returns environment entries by 1-based index as "name=value", and "" past the
        ' last one, which ends the loop. A "depurado=" value is kept only if no label was found
        ' yet, while an "akee=" value replaces it and stops the scan.
        Do
            cadenaAplicacion = Environ(i)

            If cadenaAplicacion.StartsWith(key_depurado) Then
                If eliqueta = "" Then
                    ' The length argument is one more than the remaining characters; Mid stops at
                    ' the end of the string, so the result is everything after the "=".
                    eliqueta = Mid(cadenaAplicacion, Len(key_depurado) + 1, Len(cadenaAplicacion) - Len(key_depurado) + 1)
                End If

            ElseIf cadenaAplicacion.StartsWith(key_akee) Then
                eliqueta = Mid(cadenaAplicacion, Len(key_akee) + 1, Len(cadenaAplicacion) - Len(key_akee) + 1)
                Exit Do
            End If
            i = i + 1
        Loop Until cadenaAplicacion = ""

        ' frmMain is created and then hidden, so its controls exist for later updates while only
        ' the login form is visible.
        frmMain.Show()
        frmMain.Visible = False

        ' When the label matches, settings come from db.ini: slots 0-7 map to host, port, user,
        ' password, database, second host, third host and retailer code, and each value is
        ' mirrored into modificaserver's fields.
        If eliqueta = "EVDAVAN" Then       'Conexion con archivo de configuracion

            conectado_a_SRV = 0
            Dim cadConf As String() = ReadConfig("db.ini")

            MYSQL_HOST = cadConf(0)
            modificaserver.server.Text = MYSQL_HOST

            MYSQL_HOST2 = cadConf(5)
            modificaserver.server2.Text = MYSQL_HOST2

            MYSQL_HOST3 = cadConf(6)
            modificaserver.server3.Text = MYSQL_HOST3

            MYSQL_PORT = cadConf(1)
            modificaserver.port.Text = MYSQL_PORT

            MYSQL_USER = cadConf(2)
            modificaserver.user.Text = MYSQL_USER

            MYSQL_PASS = cadConf(3)
            modificaserver.password.Text = MYSQL_PASS

            MYSQL_DB = cadConf(4)
            modificaserver.database.Text = MYSQL_DB

            codminorista = cadConf(7)
            modificaserver.txtCodMinorista.Text = codminorista

        Else
            conectado_a_SRV = 0
            Iniciarconexion_Click()
            'Conexion via Puerto Serial a /dev/ttyS0
            Variable = LeerCadena()
            If Variable <> "" Then
                ' Characters 12-19 become conexion. The payload from character 38 on is split on
                ' Chr(160) into host, port, database, user, password and retailer code, and the
                ' single host is reused for all three host variables.
                conexion = Mid(Variable, 12, 8)
                carga = Mid(Variable, 38)
                Dim codificado() As String
                codificado = carga.Split(Chr(160))

                MYSQL_HOST = codificado(0)

                MYSQL_HOST2 = codificado(0)
                MYSQL_HOST3 = codificado(0)
                MYSQL_PORT = codificado(1)
                MYSQL_DB = codificado(2)
                MYSQL_USER = codificado(3)
                MYSQL_PASS = codificado(4)
                ' A code such as "0045" becomes "004511".
                codminorista = codificado(5) & "11"
            Else
                MsgBox(SimpleCrypt("Åòòïò äå ììáöå äå Èáòä÷áòå®"))
                ' An empty read shows a message and returns before the web service URL is set.
                Exit Sub
            End If
        End If

        MYSQL_HOST = MYSQL_HOST.Replace("000", "0")
        ' Hosts with one fixed prefix are sent to a fixed service address; any other host gets the
        ' service on port 81 of that host.
        If MYSQL_HOST3.StartsWith("192.168.0.2") Then
            WebService.Url = "http://192.168.0.248:81/Admin/Admin.asmx"
        Else
            WebService.Url = "http://" & MYSQL_HOST3 & ":81/Admin/Admin.asmx" ' URL DEL SERVICIO WEB
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the OK handler, passing along the key event args.
            Call cmdOK_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Labels shown red on frmMain have their text cleared first, then the text and color of all
    ''' three are copied here; any exception is swallowed so the timer keeps running.
    ''' </summary>
    Private Sub Actualiza_estado_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actualiza_estado.Tick
        Try
            If frmMain.srv1.BackColor = Drawing.Color.Red Then
                frmMain.srv1.Text = ""
            End If
            If frmMain.srv2.BackColor = Drawing.Color.Red Then
                frmMain.srv2.Text = ""
            End If
            If frmMain.srv3.BackColor = Drawing.Color.Red Then
                frmMain.srv3.Text = ""
            End If
            srv1.Text = frmMain.srv1.Text
            srv2.Text = frmMain.srv2.Text
            srv3.Text = frmMain.srv3.Text
            srv1.BackColor = frmMain.srv1.BackColor
            srv2.BackColor = frmMain.srv2.BackColor
            srv3.BackColor = frmMain.srv3.BackColor

        Catch ex As Exception
        End Try


    End Sub

End Class
