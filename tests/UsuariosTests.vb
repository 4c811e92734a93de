''' <summary>
''' The account form's USUARIOS tab: users, their ISIS/BPM data and their schedules, saved with
''' Grabar; the welcome SMS.
''' </summary>
Public Class UsuariosTests

    ''' <summary>
    ''' Scans the account form's user grid for the first row whose column 1 text equals numero and
    ''' returns the text of every cell in that row, or Nothing when no row matches. Convert.ToString
    ''' turns an empty cell into an empty string, so passing "" would match a row with a blank
    ''' number.
    ''' </summary>
    Private Shared Function FilaUsuario(ByVal numero As String) As String()
        Return En(Function()
                      For Each fila As DataGridViewRow In Cuentas().tablaUsuarios.Rows
                          If Convert.ToString(fila.Cells(1).Value) = numero Then
                              Return fila.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)).ToArray()
                          End If
                      Next
                      Return Nothing
                  End Function)
    End Function

    <Fact>
    Public Sub AltaEdicionDeshabilitarYBorrarUsuariosSeGraban()
        Resembrar()
        Dim f = AbrirCuenta("001", "0001", 3)
        En(Sub()
               ' a new user with ISIS/BPM data
               f.txtUsuarioNro.Text = "3"
               f.txtNombreUsuario.Text = "Ana"
               f.txtApellidoUsuario.Text = "Gomez"
               f.CmbControlHorario.Text = "Super Usuario"
               f.txtClaveUsuario.Text = "ROMEO"
               f.cmb_tipo_usuario.Text = "Temporal"
               f.cHKisis.Checked = True
               f.isis_celular.Text = "341-5550000"
               f.isis_clave.Text = "4321"
               f.isis_tiempo.Text = "30"
               f.isis_sms.Text = "Ana Gomez"
               f.isis_bpm_usuario.Text = "ANAB"
               f.btnGuardarUsuario.PerformClick()
               ' Maria: new surname and ISIS
               ElegirFila(f.tablaUsuarios, 1, "2")
               f.txtApellidoUsuario.Text = "Lopez Diaz"
               f.cHKisis.Checked = True
               f.isis_celular.Text = "3415552222"
               f.btnGuardarUsuario.PerformClick()
               ' Juan: disabled, then deleted
               ElegirFila(f.tablaUsuarios, 1, "1")
               f.btnEliminarUsuario.PerformClick()
           End Sub)
        ' Disabling Juan marks his row red, and the first grid row is his. He is still listed at
        ' this point, before the definitive delete.
        Assert.Equal(Drawing.Color.Red, En(Function() f.tablaUsuarios.Item(0, 0).Style.BackColor))
        ' The definitive delete runs with Respuesta set to Yes. The Finally block puts OK back
        ' even if the click throws, so later tests never start with Yes.
        Programa.Respuesta = DialogResult.Yes
        Try
            MensajesDe(Sub() f.btn_borra_definitiva_usuarios.PerformClick())
        Finally
            Programa.Respuesta = DialogResult.OK
        End Try
        ' Both counts are already zero before Grabar is called. This shows the definitive delete
        ' removes the user from usuarios_permitidos and n_isis right away, not on save.
        Assert.Equal("0", Valor("select count(*) from usuarios_permitidos where cod_grupo = '001' and cod_cuenta = '0001' and usuario_numero = 1"))
        Assert.Equal("0", Valor("select count(*) from n_isis where cod_grupo = '001' and cod_cuenta = '0001' and usuario_permitido = 1"))
        ' Maria disabled: saved with chk_hab 0
        En(Sub()
               ElegirFila(f.tablaUsuarios, 1, "2")
               f.btnEliminarUsuario.PerformClick()
           End Sub)
        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

        ' chk_hab+0 returns the flag as a number, so the joined row ends in 0 or 1.
        Dim u = Consulta("select usuario_numero, nombre, apellido, vigente, control_horario, palabra_secreta, tipo_usuario, chk_hab+0 as hab " &
                         "from usuarios_permitidos where cod_grupo = '001' and cod_cuenta = '0001' order by usuario_numero")
        Assert.Equal(2, u.Rows.Count)
        ' Maria keeps her seeded key SIERRA and her General type, stored as G, while her enabled
        ' flag is now 0. Ana's Temporal type is stored as T.
        Assert.Equal("2|Maria|Lopez Diaz|SI|NO|SIERRA|G|0", String.Join("|", u.Rows(0).ItemArray))
        Assert.Equal("3|Ana|Gomez|SI|Super Usuario|ROMEO|T|1", String.Join("|", u.Rows(1).ItemArray))
        Dim n = Consulta("select usuario_permitido, trim(nombre), trim(apellido), periodo, claveDTMF, Caller_Id, texto, bpm_usuario " &
                         "from n_isis where cod_grupo = '001' and cod_cuenta = '0001' order by usuario_permitido")
        Assert.Equal(2, n.Rows.Count)
        ' Maria's only ISIS field was the cell number, so periodo, claveDTMF, texto and
        ' bpm_usuario come back empty. Each number is stored as typed: hers without dashes, Ana's
        ' with them.
        Assert.Equal("2|Maria|Lopez Diaz|||3415552222||", String.Join("|", n.Rows(0).ItemArray))
        Assert.Equal("3|Ana|Gomez|30|4321|341-5550000|Ana Gomez|ANAB", String.Join("|", n.Rows(1).ItemArray))

        ' Reopening the account reloads it from the database. The checks that follow read back
        ' what Grabar stored, not what was left in the controls.
        AbrirCuenta("001", "0001", 3)
        Assert.Null(FilaUsuario("1"))
        ' Maria is now the first row, and she is still shown red because her saved chk_hab is 0.
        Assert.Equal(Drawing.Color.Red, En(Function() f.tablaUsuarios.Item(0, 0).Style.BackColor))
        En(Sub() ElegirFila(f.tablaUsuarios, 1, "3"))
        Assert.Equal({"Ana", "Gomez", "Super Usuario", "ROMEO", "Temporal", "341-5550000", "4321", "30", "Ana Gomez", "ANAB"},
                     En(Function() New String() {f.txtNombreUsuario.Text, f.txtApellidoUsuario.Text, f.CmbControlHorario.Text, f.txtClaveUsuario.Text,
                                                 f.cmb_tipo_usuario.Text, f.isis_celular.Text, f.isis_clave.Text, f.isis_tiempo.Text, f.isis_sms.Text, f.isis_bpm_usuario.Text}))
        Assert.True(En(Function() f.cHKisis.Checked))
        Resembrar()
    End Sub

    <Fact>
    Public Sub LosHorariosDeUnUsuarioSeGraban()
        Resembrar()
        Dim f = AbrirCuenta("001", "0001", 3)
        En(Sub()
               ' Juan: Monday to Friday from 09:00, 4 hours
               ElegirFila(f.tablaUsuarios, 1, "1")
               f.cmbDia.Text = "Lu-Vi"
               f.dtentrada.Value = f.dtentrada.Value.Date.AddHours(9)
               ' The hours start at 1.00, and each of the three Button17 clicks adds one hour: 1 +
               ' 3 = 4.00. The exit time is the 09:00 entry plus 4 hours, giving 13:00.
               f.TextBox25.Text = "1.00"
               For k = 1 To 3
                   f.Button17.PerformClick()
               Next
           End Sub)
        Assert.Equal("4.00|13:00", En(Function() f.TextBox25.Text & "|" & f.TextBox26.Text))
        ' Button1 expands the day range Lu-Vi into one schedule row per weekday, five in all.
        En(Sub() f.Button1.PerformClick())
        Assert.Equal(5, En(Function() f.tablaHorarios.Rows.Count))
        ' Maria loses her Wednesday
        En(Sub()
               ElegirFila(f.tablaUsuarios, 1, "2")
               ' Removing Maria's Mi row leaves her seeded Lu, Ma, Ju and Vi, so the grid drops
               ' from 5 to 4 rows.
               ElegirFila(f.tablaHorarios, 1, "Mi")
               f.btnDelHorario.PerformClick()
           End Sub)
        Assert.Equal(4, En(Function() f.tablaHorarios.Rows.Count))
        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

        ' nro_dia numbers the days from Lu = 1 to Vi = 5, and the sort relies on it. Wednesday's
        ' gap in Maria's rows shows the deleted day was not saved. Tolerance 15 is written for the
        ' new rows as well as the seeded ones.
        Dim h = Consulta("select usuario_numero, dia, nro_dia, entrada, salida, horas, tolerancia from horarios_usuarios_permitidos " &
                         "where cod_grupo = '001' and cod_cuenta = '0001' order by usuario_numero, nro_dia")
        Assert.Equal({"1|Lu|1|09:00|13:00|4.00|15", "1|Ma|2|09:00|13:00|4.00|15", "1|Mi|3|09:00|13:00|4.00|15", "1|Ju|4|09:00|13:00|4.00|15", "1|Vi|5|09:00|13:00|4.00|15",
                      "2|Lu|1|08:00|18:00|10.00|15", "2|Ma|2|08:00|18:00|10.00|15", "2|Ju|4|08:00|18:00|10.00|15", "2|Vi|5|08:00|18:00|10.00|15"},
                     h.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(x) Convert.ToString(x, Globalization.CultureInfo.InvariantCulture)))).ToArray())

        AbrirCuenta("001", "0001", 3)
        En(Sub() ElegirFila(f.tablaUsuarios, 1, "1"))
        Assert.Equal({"Lu", "Ma", "Mi", "Ju", "Vi"}, En(Function() f.tablaHorarios.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()))
        En(Sub() ElegirFila(f.tablaUsuarios, 1, "2"))
        Assert.Equal({"Lu", "Ma", "Ju", "Vi"}, En(Function() f.tablaHorarios.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()))
        Resembrar()
    End Sub

    <Fact>
    Public Sub ElSmsDeBienvenidaLlegaAlServidor()
        Resembrar()
        Dim f = AbrirCuenta("001", "0001", 3)
        MensajesDe(Sub()
                       ElegirFila(f.tablaUsuarios, 1, "1")
                       f.Bvenida.PerformClick()
                   End Sub)
        ' The welcome message is expected only after the wait, so the assertions read the messages
        ' after this pause. The list is then copied inside En before being checked.
        Threading.Thread.Sleep(3500)
        Dim mensajes = En(Function() New List(Of String)(Programa.Mensajes))
        Assert.Contains("SMS de bienvenida enviado al 3415551234", mensajes)
        ' Taking the highest id picks the SMS row created by this click rather than an older one.
        ' The next query expects exactly one unused activation code for user 1.
        Assert.Equal("3415551234", Valor("select destino from sms_salientes where cod_grupo = '001' and cod_cuenta = '0001' order by id desc limit 1"))
        Assert.Equal("1", Valor("select count(*) from codigos_activacion where cod_grupo = '001' and cod_cuenta = '0001' and usuario_numero = '1' and usado = 0"))
        ' After sending, the welcome button is expected to be enabled again.
        Assert.True(En(Function() f.Bvenida.Enabled))
        Resembrar()
    End Sub

    <Fact>
    Public Sub LosErroresDelOperadorSeRechazanConSuMensaje()
        ' This test calls Resembrar neither first nor last, since every attempt here is rejected
        ' and nothing is written to the database.
        Dim f = AbrirCuenta("001", "0001", 3)
        Dim filas = En(Function() f.tablaUsuarios.Rows.Count)
        ' a user number that is not numeric
        Dim m = MensajesDe(Sub()
                               ' Cancel first empties the edit boxes, so the save that follows is
                               ' a new user rather than an edit of a selected one.
                               f.btnCancelarUsuario.PerformClick()
                               f.txtUsuarioNro.Text = "A1"
                               f.txtNombreUsuario.Text = "Error"
                               f.btnGuardarUsuario.PerformClick()
                           End Sub)
        Assert.Equal({"El número de usuario debe ser numérico"}, m)
        ' a cell number: only digits and separators are taken, and it must have the area code
        m = MensajesDe(Sub()
                           f.txtUsuarioNro.Text = "7"
                           f.cHKisis.Checked = True
                           ' The field keeps only digits and separators, so "15-abc555" becomes
                           ' "15-555". It is still refused for lacking an area code, and the
                           ' grid's row count does not change.
                           f.isis_celular.Text = "15-abc555"
                           f.btnGuardarUsuario.PerformClick()
                       End Sub)
        Assert.Equal("15-555", En(Function() f.isis_celular.Text))
        Assert.Single(m)
        Assert.StartsWith("El formato de teléfono debe ser:", m(0))
        Assert.Equal(filas, En(Function() f.tablaUsuarios.Rows.Count))
        ' no user selected: no welcome SMS
        m = MensajesDe(Sub()
                           f.btnCancelarUsuario.PerformClick()
                           ' With no user selected after cancel, the welcome button only shows a
                           ' message. The confirmation timer stays off.
                           f.Bvenida.PerformClick()
                       End Sub)
        Assert.Equal({"Seleccione un usuario con celular BPM/ISIS"}, m)
        Assert.False(En(Function() f.Timer_confirmacion_sms.Enabled))
    End Sub

    <Fact>
    Public Sub ElPanelDeHorariosYElTipoDeUsuario()
        Resembrar()
        Dim f = AbrirCuenta("001", "0001", 3)
        En(Sub()
               ElegirFila(f.tablaUsuarios, 1, "2")
               ElegirFila(f.tablaHorarios, 1, "Ma")
           End Sub)
        ' the schedule row into the panel, hours down to 0 at least
        Assert.Equal("Ma|08:00|10.00|18:00|15", En(Function() f.cmbDia.Text & "|" & f.dtentrada.Value.ToString("HH:mm") & "|" & f.TextBox25.Text & "|" & f.TextBox26.Text & "|" & f.txtTolerancia.Text))
        ' Button16 takes one hour off: 10.00 becomes 9.00 and the exit 17:00.
        En(Sub() f.Button16.PerformClick())
        Assert.Equal("9.00|17:00", En(Function() f.TextBox25.Text & "|" & f.TextBox26.Text))
        ' From 0.50, taking off one hour would give -0.50. The hours stop at 0.00 instead, and the
        ' exit falls back to the 08:00 entry.
        En(Sub() f.TextBox25.Text = "0.50")
        En(Sub() f.Button16.PerformClick())
        Assert.Equal("0.00|08:00", En(Function() f.TextBox25.Text & "|" & f.TextBox26.Text))
        ' a general user uses the account's hours
        Assert.True(En(Function() f.cmb_tipo_usuario.Text = "General" AndAlso f.TAPA_HORARIOS.Visible))
        En(Sub() ElegirFila(f.tablaUsuarios, 1, "1"))
        Assert.True(En(Function() f.cmb_tipo_usuario.Text = "Maestro" AndAlso Not f.TAPA_HORARIOS.Visible))
        ' cancel clears the edit boxes and the user's schedules
        En(Sub() f.btnCancelarUsuario.PerformClick())
        ' Cancel resets the edit boxes to their defaults, SI and General, and also empties the
        ' schedule grid.
        Assert.Equal("||SI|General|0", En(Function() f.txtUsuarioNro.Text & "|" & f.txtNombreUsuario.Text & "|" & f.cmbVigente.Text & "|" & f.CmbControlHorario.Text & "|" & f.tablaHorarios.Rows.Count))
        ' Clicking Label111 shows the phone format help. Carriage returns are stripped so the text
        ' compares with vbLf line breaks only.
        Assert.Equal({"El formato de teléfono debe ser:" & vbLf & "Código de Area + Telefono (sin el 15 para celulares)"},
                     MensajesDe(Sub() Disparar(f.Label111, "OnClick")).Select(Function(x) x.Replace(vbCr, "")).ToArray())
    End Sub
End Class
