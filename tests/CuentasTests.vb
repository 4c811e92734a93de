Imports System.Threading
Imports System.Drawing

''' <summary>
''' Cuentas > Admin cuentas (frmAltadeCuentas): search, load, save, the save's refusals,
''' Cancelar / Actualiza Fecha / Reset Confiabilidad. Runs against the stand-in server and its seed
''' (account 001-0001 complete; operator admin/admin).
''' </summary>
Public Class CuentasTests

    ''' <summary>A throw-away account 001-0999, HABILITADO, with 3 enabled contacts.</summary>
    Private Shared Sub CuentaDePrueba()
        ' The earlier 0999 rows are deleted first, so the inserts below succeed on repeated runs.
        Ejecuta("delete from cuentas where cod_grupo='001' and cod_cuenta='0999'")
        Ejecuta("delete from contactos where cod_grupo='001' and cod_cuenta='0999'")
        Ejecuta("insert into cuentas (cod_grupo, cod_cuenta, tipo_alarma, tipo_cuenta, cod_estado, nombre, apellido, direccion, " &
                "localidad, barrio, cod_postal, provincia, telefonos, clave, fecha_alta, minorista, grupo_senales) values " &
                "('001','0999',1,1,1,'Prueba','Borrable','Calle 1','Rosario','Centro','2000','Santa Fe','3415550000','X','2024-01-01','MIN1','000')")
        ' REPLACE inserts the testeos row or overwrites one left by an earlier run.
        Ejecuta("replace into testeos (cod_grupo, cod_cuenta) values ('001','0999')")
        ' The @p0 to @p2 parameters give orden i, nombre "C" & i and telefonos "341555000" & i.
        ' All three are enabled, which meets the three-contact minimum of Grabar.
        For i = 1 To 3
            Ejecuta("insert into contactos (cod_grupo, cod_cuenta, orden, nombre, apellido, telefonos, chk_hab, chk_tecnico) values " &
                    "('001','0999',@p0,@p1,'P',@p2,1,1)", i, "C" & i, "341555000" & i)
        Next
    End Sub

    <Fact>
    Public Sub BuscarYDobleClicCargaLaCuenta()
        Dim f = AbrirCuenta()
        Dim b = En(Function()
                       f.btnBusqueda.PerformClick()
                       ' The search form is the default instance from My.Forms, the same one that
                       ' btnBusqueda shows.
                       Dim busqueda = ZalteTix.My.MyProject.Forms.frmBusqueda
                       busqueda.Criterio1.Checked = True
                       busqueda.txtBuscar.Text = "Perez"
                       Return busqueda
                   End Function)
        Assert.True(En(Function() b.Visible))
        ' The search runs on the form's timer after a pause in typing.
        Dim hasta = Now.AddSeconds(15)
        ' The loop polls every 200 ms until the first result cell has a value or 15 seconds pass.
        ' On timeout, the Assert below fails.
        While En(Function() b.tablaResultados.Rows.Count = 0 OrElse b.tablaResultados.Item(0, 0).Value Is Nothing) And Now < hasta
            Thread.Sleep(200)
        End While
        Assert.Equal("001-0001", En(Function() b.tablaResultados.Item(0, 0).Value.ToString.Trim))
        En(Sub()
               ' CurrentCell is set first so that the double click acts on the first result,
               ' 001-0001.
               b.tablaResultados.CurrentCell = b.tablaResultados.Item(0, 0)
               Disparar(b.tablaResultados, "OnDoubleClick")
           End Sub)

        ' Picking a result closes the search form and loads the account into the account form.
        Assert.False(En(Function() b.Visible))
        En(Sub()
               ' The codes land in the "Anterior" boxes and txtCodCuenta is disabled, which other
               ' tests also use as the sign of a loaded account.
               Assert.Equal("001", f.txtCodGrupoAnterior.Text)
               Assert.Equal("0001", f.txtCodCuentaAnterior.Text)
               Assert.False(f.txtCodCuenta.Enabled)
               Assert.Equal("Juan", f.txtNombre.Text)
               Assert.Equal("Perez", f.txtApellido.Text)
               Assert.Equal("Av. Pellegrini 1500", f.txtDireccion.Text)
               Assert.Equal("Centro", f.txtBarrio.Text)
               Assert.Equal("Rosario", f.txtLocalidad.Text)
               Assert.Equal("2000", f.txtCodPostal.Text)
               Assert.Equal("3415551234", f.txtTelefono.Text)
               Assert.Equal("juan.perez@correo.example;casa.perez@correo.example", f.txtMail.Text)
               Assert.Equal("TANGO", f.txtClave.Text)
               Assert.Equal("ALFA", f.txtclaveOP.Text)
               Assert.Equal("24", f.txtTest1.Text)
               Assert.Equal("48", f.txtTest2.Text)
               Assert.Equal("HABILITADO", f.cmbEstado.Text)
               Assert.Equal("DOMICILIARIA", f.cmbTipoCuenta.Text)
               Assert.Equal("DSC POWER 832", f.cmbTipoAlarma.Text)
               Assert.Equal("MIN1", f.cmbMinorista.Text)
               Assert.Equal("PLANTILLA RESIDENCIAL", f.cmbPlantillas.Text)
               Assert.Equal(1, f.cmbPOLI.SelectedIndex)
               Assert.True(f.CheckBox1.Checked)
               Assert.False(f.Clave_Baja.Visible)
               ' contacts: est painted, then orden, nombre, telefonos, cod_contacto, chk_tecnico by position
               Assert.Equal(4, f.tablaContactos.Rows.Count)
               ' Green marks an enabled contact and red a disabled one; row 3 is the seed's
               ' disabled contact.
               Assert.Equal(Color.Green, f.tablaContactos.Item(0, 0).Style.BackColor)
               Assert.Equal(Color.Red, f.tablaContactos.Item(0, 3).Style.BackColor)
               Assert.Equal("1", f.tablaContactos.Item(1, 0).Value.ToString)
               Assert.Equal("Juan", f.tablaContactos.Item(2, 0).Value.ToString)
               Assert.Equal("3415551234", f.tablaContactos.Item(4, 0).Value.ToString)
               ' Column 12 holds the contact's key, which for Juan equals the account key TANGO.
               Assert.Equal("TANGO", f.tablaContactos.Item(12, 0).Value.ToString)
               Assert.Equal("1", f.tablaContactos.Item(17, 0).Value.ToString)
               ' Either "1" or "SI" is accepted in column 21, so the test does not fix how the
               ' value is shown.
               Assert.Contains(f.tablaContactos.Item(21, 0).Value.ToString, {"1", "SI"})
               ' Column 22 holds a date shown as text in day/month/year order.
               Assert.Equal("02/05/2023", f.tablaContactos.Item(22, 0).Value.ToString)
               ' zones, users (ids at 13 and 14), signals, permitted hours, users' hours, notes
               Assert.Equal(3, f.tablaZonas.Rows.Count)
               Assert.Equal("PUERTA PRINCIPAL", f.tablaZonas.Item(2, 0).Value.ToString)
               Assert.Equal(2, f.tablaUsuarios.Rows.Count)
               Assert.Equal("1", f.tablaUsuarios.Item(13, 0).Value.ToString)
               Assert.Equal("1", f.tablaUsuarios.Item(14, 0).Value.ToString)
               Assert.Equal(2, f.Grilla_senales.Rows.Count)
               Assert.Equal("E130", f.Grilla_senales.Item(4, 0).Value.ToString)
               Assert.Equal(5, f.tablaHP.Rows.Count)
               Assert.Equal("Lu", f.tablaHP.Item(1, 0).Value.ToString)
               Assert.Equal(5, f.tmpHorarios.Rows.Count)
               Assert.Equal("2", f.tmpHorarios.Item(0, 0).Value.ToString)
               Assert.Equal(2, f.tablanotas.Rows.Count)
               ' shown in the format of its label and of FechaBaja (designer text "0000-00-00")
               Assert.Equal("2020-03-15", f.FechaAlta.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub CargaPorCodigoYCodigoDesconocidoEsNueva()
        Dim f = AbrirCuenta("001", "0001")
        En(Sub()
               Assert.Equal("0001", f.txtCodCuentaAnterior.Text)
               Assert.Equal("Juan", f.txtNombre.Text)
               Assert.Equal(4, f.tablaContactos.Rows.Count)
               Assert.False(f.txtCodCuenta.Enabled)
               ' The flag is off right after loading, so only the edit on the next lines can set
               ' it.
               Assert.False(f.chkNroTelCambiado.Checked)
               ' editing the account's phone or alarm type flags them for verification
               f.txtTelefono.Text = "3415550000"
               Assert.True(f.chkNroTelCambiado.Checked)
               f.cmbTipoAlarma.SelectedIndex = 1
               Assert.True(f.chkDriverCambiado.Checked)
           End Sub)
        ' Code 0777 is not in the seed, so the same form f resets to an empty new account with
        ' HABILITADO as its default state.
        AbrirCuenta("001", "0777")
        En(Sub()
               Assert.Equal("001", f.txtCodGrupoAnterior.Text)
               Assert.Equal("0777", f.txtCodCuentaAnterior.Text)
               Assert.Equal("", f.txtNombre.Text)
               Assert.Equal("HABILITADO", f.cmbEstado.Text)
               Assert.Equal(0, f.tablaContactos.Rows.Count)
               Assert.False(f.txtCodCuenta.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub GrabarUnCambioLoEscribeConSuAuditoria()
        ' The count and both old values are kept; the count shows that auditoria grew, and the
        ' values are restored in Finally.
        Dim antes = CInt(Valor("select count(*) from auditoria where cod_grupo='001' and cod_cuenta='0001'"))
        Dim direccion = Valor("select direccion from cuentas where cod_grupo='001' and cod_cuenta='0001'")
        Dim notas = Valor("select notas from cuentas where cod_grupo='001' and cod_cuenta='0001'")
        Dim f = AbrirCuenta("001", "0001")
        ' No to a retry prompt: a write that fails ends the save with its error
        Programa.Respuesta = DialogResult.No
        Dim mensajes = MensajesDe(Sub()
                                      f.txtDireccion.Text = "Av. Pellegrini 1600"
                                      ' The apostrophe in the notes checks that quotes are stored
                                      ' as typed.
                                      f.txtNotas.Text = "Llaves con D'Angelo"
                                      f.btnGuardarCuenta.PerformClick()
                                  End Sub)
        ' The answer goes back to OK straight away, so the asserts and later tests see the
        ' default.
        Programa.Respuesta = DialogResult.OK
        Try
            Assert.Contains(mensajes, Function(m) m.Contains("fué guardada satisfactoriamente"))
            Assert.Equal("Av. Pellegrini 1600", Valor("select direccion from cuentas where cod_grupo='001' and cod_cuenta='0001'"))
            Assert.Equal("Llaves con D'Angelo", Valor("select notas from cuentas where cod_grupo='001' and cod_cuenta='0001'"))
            Assert.True(CInt(Valor("select count(*) from auditoria where cod_grupo='001' and cod_cuenta='0001'")) > antes)
            ' The newest auditoria row for the account must mention the new address.
            Assert.Contains("Av. Pellegrini 1600", Valor("select dato from auditoria where cod_grupo='001' and cod_cuenta='0001' order by id desc limit 1"))
            ' the grids went back as they came: nothing lost or duplicated
            Assert.Equal("4", Valor("select count(*) from contactos where cod_grupo='001' and cod_cuenta='0001'"))
            Assert.Equal("3", Valor("select count(*) from contactos where cod_grupo='001' and cod_cuenta='0001' and chk_hab=1"))
            Assert.Equal("5", Valor("select count(*) from horarios_estado where cod_grupo='001' and cod_cuenta='0001'"))
            Assert.Equal("5", Valor("select count(*) from horarios_usuarios_permitidos where cod_grupo='001' and cod_cuenta='0001'"))
            ' After a successful save, the form clears itself and is ready for a new account.
            En(Sub()
                   Assert.Equal("", f.txtNombre.Text)
                   Assert.Equal("", f.txtCodCuentaAnterior.Text)
                   Assert.True(f.txtCodCuenta.Enabled, "txtCodCuenta enabled")
                   Assert.Equal("HABILITADO", f.cmbEstado.Text)
                   ' the save leaves the INSTALACION tab's label alone (Clave_Baja's label is Label17)
                   f.sstab2.SelectedTab = f.Plano_ubicacion
                   Assert.True(f.Label65.Visible, "Label65 (INSTALACION, Comentarios:) hidden by the save")
                   Assert.Equal("Comentarios:", f.Label65.Text)
                   f.sstab2.SelectedIndex = 0
               End Sub)
        Finally
            ' The parameters write the saved address and notes back, even when an assertion fails.
            Ejecuta("update cuentas set direccion = @p0, notas = @p1 where cod_grupo='001' and cod_cuenta='0001'", direccion, notas)
        End Try
    End Sub

    <Fact>
    Public Sub ElGrabarRechazaLoQueControla()
        ' fewer than 3 enabled contacts (the seed has 3 of 4; one more disabled)
        Dim f = AbrirCuenta("001", "0001")
        Dim mensajes = MensajesDe(Sub()
                                      ' Painting column 0 red on row 1 (Laura, cod_contacto 2)
                                      ' makes the form count her as disabled. That leaves two
                                      ' enabled contacts, so the save is refused and the database
                                      ' still shows her enabled.
                                      f.tablaContactos.Item(0, 1).Style.BackColor = Color.Red
                                      f.btnGuardarCuenta.PerformClick()
                                  End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("Debe cargar al menos 3 contactos habilitados"))
        Assert.Equal("1", Valor("select chk_hab+0 from contactos where cod_contacto=2"))

        ' missing minimum data
        AbrirCuenta("001", "0001")
        mensajes = MensajesDe(Sub()
                                  f.txtBarrio.Text = ""
                                  f.btnGuardarCuenta.PerformClick()
                              End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("Faltan Datos: Barrio"))
        Assert.Equal("Centro", Valor("select barrio from cuentas where cod_grupo='001' and cod_cuenta='0001'"))

        ' BORRADO: a wrong password deletes nothing, the right one deletes the account
        CuentaDePrueba()
        Dim borrados = CInt(Valor("select count(*) from auditoria where cod_grupo='001' and cod_cuenta='0999' and dato='BORRADO DE CUENTA'"))
        ' The deletion key is read from configuracion, so the test does not depend on its value.
        Dim clave = Valor("select valor from configuracion where clave='clave_borrado'")
        AbrirCuenta("001", "0999")
        mensajes = MensajesDe(Sub()
                                  ' Choosing BORRADO shows Clave_Baja and its label Label17, as
                                  ' the two asserts check.
                                  f.cmbEstado.Text = "BORRADO"
                                  Assert.True(f.Clave_Baja.Visible)
                                  Assert.True(f.Label17.Visible)
                                  ' Adding "x" makes the key wrong; both counts below prove that
                                  ' nothing was deleted.
                                  f.Clave_Baja.Text = clave & "x"
                                  f.btnGuardarCuenta.PerformClick()
                              End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("Clave de borrado incorrecta"))
        Assert.Equal("1", Valor("select count(*) from cuentas where cod_grupo='001' and cod_cuenta='0999'"))
        Assert.Equal("3", Valor("select count(*) from contactos where cod_grupo='001' and cod_cuenta='0999'"))

        mensajes = MensajesDe(Sub()
                                  f.Clave_Baja.Text = clave
                                  f.btnGuardarCuenta.PerformClick()
                              End Sub)
        ' The right key removes the account and its contacts and adds exactly one "BORRADO DE
        ' CUENTA" audit row.
        Assert.Contains(mensajes, Function(m) m.Contains("BORRADO"))
        Assert.Equal("0", Valor("select count(*) from cuentas where cod_grupo='001' and cod_cuenta='0999'"))
        Assert.Equal("0", Valor("select count(*) from contactos where cod_grupo='001' and cod_cuenta='0999'"))
        Assert.Equal(borrados + 1, CInt(Valor("select count(*) from auditoria where cod_grupo='001' and cod_cuenta='0999' and dato='BORRADO DE CUENTA'")))
        En(Sub()
               ' After the deletion, the form is empty and the key box is hidden again.
               Assert.Equal("", f.txtCodCuentaAnterior.Text)
               Assert.False(f.Clave_Baja.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub CancelarActualizaFechaYResetConfiabilidad()
        ' The stored registration date is kept as yyyy-MM-dd, so the Finally can put it back.
        Dim fecha = Valor("select date_format(fecha_alta,'%Y-%m-%d') from cuentas where cod_grupo='001' and cod_cuenta='0001'")
        Try
            ' The values 7 and 8 differ from the defaults, so the reset on Button5 can be seen.
            Ejecuta("update testeos set confiabilidad = 7, confiabilidad2 = 8 where cod_grupo='001' and cod_cuenta='0001'")
            Dim f = AbrirCuenta("001", "0001")
            Assert.Equal("7", En(Function() f.txtConfiabilidad.Text))
            Assert.Equal("8", En(Function() f.txtconfiabilidad2.Text))

            ' Button18 sets the registration date to today, both in the database and on the form.
            En(Sub() f.Button18.PerformClick())
            Dim hoy = Now.ToString("yyyy-MM-dd")
            Assert.Equal(hoy, Valor("select date_format(fecha_alta,'%Y-%m-%d') from cuentas where cod_grupo='001' and cod_cuenta='0001'"))
            Assert.Equal(hoy, En(Function() f.FechaAlta.Text))

            En(Sub() f.Button5.PerformClick())
            ' Button5 must set both columns to their column defaults. Ordering by name puts
            ' confiabilidad before confiabilidad2, so Rows(0) and Rows(1) line up with the two
            ' reads. Trim removes the quotes that the server may put around a default.
            Dim inicial = Consulta("select column_name, column_default from information_schema.columns where table_schema='zaltetix' " &
                                   "and table_name='testeos' and column_name like 'confiabilidad%' order by column_name")
            Assert.Equal(2, inicial.Rows.Count)
            Assert.Equal(Valor("select confiabilidad from testeos where cod_grupo='001' and cod_cuenta='0001'"), inicial.Rows(0)(1).ToString.Trim("'"c))
            Assert.Equal(Valor("select confiabilidad2 from testeos where cod_grupo='001' and cod_cuenta='0001'"), inicial.Rows(1)(1).ToString.Trim("'"c))
            Assert.Equal(inicial.Rows(0)(1).ToString.Trim("'"c), En(Function() f.txtConfiabilidad.Text))

            ' Cancelar resets the form to its designer state: first tab, empty codes and grids,
            ' "0000-00-00" date and HABILITADO.
            En(Sub() f.btnCancelar.PerformClick())
            En(Sub()
                   Assert.Equal(0, f.sstab2.SelectedIndex)
                   Assert.Equal("", f.txtCodCuenta.Text)
                   Assert.Equal("", f.txtCodCuentaAnterior.Text)
                   Assert.Equal("", f.txtNombre.Text)
                   Assert.Equal("0000-00-00", f.FechaAlta.Text)
                   Assert.Equal(0, f.tablaContactos.Rows.Count)
                   Assert.Equal(0, f.tablaZonas.Rows.Count)
                   Assert.Equal("HABILITADO", f.cmbEstado.Text)
                   Assert.True(f.txtCodCuenta.Enabled, "txtCodCuenta enabled")
                   Assert.False(f.Clave_Baja.Visible)
               End Sub)
        Finally
            Ejecuta("update cuentas set fecha_alta = @p0 where cod_grupo='001' and cod_cuenta='0001'", fecha)
        End Try
    End Sub

    <Fact>
    Public Sub UnaCuentaDeOtroMinoristaNoSeCargaNiSeDaDeAlta()
        ' Name and minorista are joined, so a change to either one after the refused attempts
        ' fails the final comparison.
        Dim antes = Valor("select concat(nombre, minorista) from cuentas where cod_grupo = '002' and cod_cuenta = '0002'")
        Dim rechazo = "La cuenta 002-0002 no pertenece a sus grupos o minoristas"
        Try
            ' Opening the account with "mino" is refused with the ownership message, and both code
            ' boxes are left empty.
            Dim f = AbrirCuenta("002", "0002", 0, "mino")
            Assert.Contains(rechazo, En(Function() New List(Of String)(Programa.Mensajes)))
            Assert.Equal({"", ""}, En(Function() {f.txtCodCuenta.Text, f.txtCodCuentaAnterior.Text}))
            ' Base: a new account based on 001-0001 cannot take that code either.
            AbrirCuenta("001", "0001", 0, "mino")
            Dim mensajes = MensajesDe(Sub()
                                          Disparar(f.Button15, "OnClick")
                                          f.cmbGrupo.Text = "002"
                                          f.txtCodCuenta.Text = "0002"
                                          ' The LostFocus handler is called directly because
                                          ' setting Text moves no focus.
                                          f.txtCodCuenta_LostFocus(f.txtCodCuenta, EventArgs.Empty)
                                          f.btnGuardarCuenta.PerformClick()
                                      End Sub)
            Assert.Contains(rechazo, mensajes)
            Assert.DoesNotContain(mensajes, Function(m) m.Contains("fué guardada"))
            ' Both the check and the save refused the code, so the other owner's account is
            ' unchanged.
            Assert.Equal(antes, Valor("select concat(nombre, minorista) from cuentas where cod_grupo = '002' and cod_cuenta = '0002'"))
        Finally
            ' Entrar("admin", "admin") runs in Finally, so later tests run as the seed operator
            ' even when an assertion here fails.
            Entrar("admin", "admin")
        End Try
    End Sub

End Class
