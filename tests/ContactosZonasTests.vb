''' <summary>
''' Account form, CONTACTOS and ZONAS tabs: the row editors put rows into the grids, Grabar
''' (btnGuardarCuenta) writes them, a reload shows them.
''' </summary>
Public Class ContactosZonasTests

    ''' <summary>
    ''' Contacto fills every box of the contact editor and presses btnGuardarContacto. The address
    ''' is always fixed, SMS is always ticked, and the key is built from orden. The tests check the
    ''' database only after Grabar, not right after this call.
    ''' </summary>
    Private Shared Sub Contacto(ByVal orden As String, ByVal nombre As String, ByVal apellido As String, ByVal telefono As String, ByVal tecnico As Boolean)
        ' The form is fetched again on each call, so the caller must already have an account form
        ' open through AbrirCuenta.
        Dim f = Cuentas()
        f.txtOrden.Text = orden
        f.txtNombreContacto.Text = nombre
        f.txtApellidoContacto.Text = apellido
        f.txtTelefonoContacto.Text = telefono
        f.txtDireccionContacto.Text = "Corrientes 10"
        ' The key comes from orden, so Contacto("5", ...) stores "CLAVE5". The first test reads
        ' that value back from the contrasena column.
        f.txtClaveContacto.Text = "CLAVE" & orden
        f.chk_tecnico.Checked = tecnico
        f.chk_sms_contactos.Checked = True
        f.btnGuardarContacto.PerformClick()
    End Sub

    ''' <summary>The grid as text, one "col1|col2|...|rojo?" line per row.</summary>
    Private Shared Function Filas(ByVal cual As Func(Of ZalteTix.frmAltadeCuentas, DataGridView), ByVal ParamArray columnas() As Integer) As List(Of String)
        ' Filas turns each grid row into one line by joining the requested column indexes with
        ' "|", and adds "|deshabilitado" when column 0 is painted red. For example, columns 1, 2
        ' and 4 of a red Carlos row give "3|Carlos|3414447777|deshabilitado". The lambda picks the
        ' grid from the current account form.
        Return En(Function()
                      Dim grilla = cual(Cuentas())
                      Dim lista As New List(Of String)
                      For Each r As DataGridViewRow In grilla.Rows
                          ' Value.ToString is called on every requested cell, so each of those
                          ' columns must hold a value in every row or the call throws.
                          Dim fila = String.Join("|", columnas.Select(Function(c) r.Cells(c).Value.ToString))
                          ' A red background on column 0 is how these tests spot a disabled row;
                          ' CuentasTests checks the same red on the seed's disabled contact.
                          lista.Add(fila & If(r.Cells(0).Style.BackColor = Drawing.Color.Red, "|deshabilitado", ""))
                      Next
                      Return lista
                  End Function)
    End Function

    <Fact>
    Public Sub ContactosAgregarEditarDeshabilitarYBorrarSeGraban()
        ' Resembrar runs both before and in Finally because this test writes to the shared account
        ' 001-0001, and later tests expect that account as seeded.
        Resembrar()
        Try
            AbrirCuenta("001", "0001", 1)
            En(Sub()
                   Dim f = Cuentas()
                   ' Rosa gets the unused orden 5. Laura (orden 2) is then selected, and the
                   ' Assert proves that choosing a row loads her boxes before her phone is changed
                   ' and saved back to the grid.
                   Contacto("5", "Rosa", "Diaz", "341-666-7788", False)
                   ElegirFila(f.tablaContactos, 1, "2")
                   Assert.Equal("Laura", f.txtNombreContacto.Text)
                   f.txtTelefonoContacto.Text = "3415550000"
                   f.btnGuardarContacto.PerformClick()
               End Sub)
            ' The Yes answer is for the "¿ Borra..." confirmation. It goes back to OK in Finally,
            ' so later prompts never get an unexpected Yes.
            Programa.Respuesta = DialogResult.Yes
            Try
                ' Every message except the confirmation question counts as a failure, so any error
                ' text shown by the definitive delete breaks the test.
                Assert.Empty(MensajesDe(Sub() Cuentas().btn_borra_definitiva_contactos.PerformClick()).Where(Function(m) Not m.StartsWith("¿ Borra")))
            Finally
                Programa.Respuesta = DialogResult.OK
            End Try
            ' Pedro (disabled in the seed) is gone from the database at once.
            Assert.Equal("0", Valor("select count(*) from contactos where cod_grupo = '001' and cod_cuenta = '0001' and nombre = 'Pedro'"))
            ' btnBorrarContacto on Carlos (orden 3) does not remove him. After Grabar he is stored
            ' disabled, which is why the expected row ends in "|0|0" and the reload paints him
            ' red.
            En(Sub()
                   ElegirFila(Cuentas().tablaContactos, 1, "3")
                   Cuentas().btnBorrarContacto.PerformClick()
               End Sub)
            Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

            ' Each expected line reads orden|nombre|apellido|telefonos|chk_hab|chk_tecnico. Pedro
            ' is absent, Laura has her new phone, and Rosa keeps the dashes she was typed with.
            Dim esperado As New List(Of String) From {
                "1|Juan|Perez|3415551234|1|1", "2|Laura|Perez|3415550000|1|0", "3|Carlos|Ruiz|3414447777|0|0", "5|Rosa|Diaz|341-666-7788|1|0"}
            ' Adding +0 turns the bit columns into numbers, so they join as 1 or 0 rather than as
            ' raw bytes.
            Dim base = Consulta("select orden, nombre, apellido, telefonos, chk_hab+0, chk_tecnico+0, ultima_modificacion from contactos " &
                                "where cod_grupo = '001' and cod_cuenta = '0001' order by orden")
            ' Take(6) leaves out ultima_modificacion, which is checked on its own on the next
            ' line.
            Assert.Equal(esperado, base.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Take(6))).ToList())
            ' Rows(3) is Rosa, because the query orders by orden and her 5 is the highest. Her
            ' ultima_modificacion must be today's date.
            Assert.Equal(Today, CDate(base.Rows(3)("ultima_modificacion")))
            Assert.Equal("CLAVE5", Valor("select contrasena from contactos where nombre = 'Rosa'"))

            ' Reopening the account rebuilds the grid from the database, so this checks what was
            ' stored rather than what the editor left in memory.
            AbrirCuenta("001", "0001", 1)
            Assert.Equal(New List(Of String) From {"1|Juan|3415551234", "2|Laura|3415550000", "3|Carlos|3414447777|deshabilitado", "5|Rosa|341-666-7788"},
                         Filas(Function(f) f.tablaContactos, 1, 2, 4))
        Finally
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub UnaCuentaNuevaConTresContactosSeGrabaHabilitada()
        Resembrar()
        Try
            ' Account 0099 is not in the seed, so the form starts a new account and every box
            ' below is filled by hand.
            AbrirCuenta("001", "0099", 0)
            En(Sub()
                   Dim f = Cuentas()
                   f.txtNombre.Text = "Nora"
                   f.txtApellido.Text = "Nueva"
                   f.txtTelefono.Text = "3415550099"
                   f.txtDireccion.Text = "Sarmiento 99"
                   f.txtBarrio.Text = "Centro"
                   f.txtClave.Text = "NORA"
                   f.cmbMinorista.Text = "MIN1"
                   ' The contacts tab is selected before Contacto presses the contact buttons.
                   f.sstab2.SelectedIndex = 1
                   Contacto("1", "Nora", "Nueva", "3415550099", True)
                   Contacto("2", "Luis", "Nuevo", "3415550098", False)
                   ' A number with a leading 0 passes the phone check, unlike the too-short number
                   ' rejected in LosErroresDeCargaSeRechazanConSuMensaje.
                   Contacto("3", "Eva", "Nueva", "03415550097", False)
               End Sub)
            ' Three enabled contacts meet the minimum that Grabar demands ("Debe cargar al menos 3
            ' contactos habilitados" in CuentasTests), so the new account saves.
            Assert.Contains(Grabar(), Function(m) m.Contains("Cuenta 001-0099 fué guardada satisfactoriamente"))

            ' The state is read through the join with cuenta_estados, so this checks the stored
            ' state name, not the combo text.
            Assert.Equal("HABILITADO", Valor("select e.nom_estado from cuentas c join cuenta_estados e on e.cod_estado = c.cod_estado where c.cod_grupo = '001' and c.cod_cuenta = '0099'"))
            ' All three contacts are stored with chk_hab = 1; none came in disabled.
            Assert.Equal("3", Valor("select count(*) from contactos where cod_grupo = '001' and cod_cuenta = '0099' and chk_hab = 1"))
            AbrirCuenta("001", "0099", 1)
            Assert.Equal(New List(Of String) From {"1|Nora", "2|Luis", "3|Eva"}, Filas(Function(f) f.tablaContactos, 1, 2))
        Finally
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub ZonasAgregarEditarDeshabilitarYBorrarSeGraban()
        Resembrar()
        Try
            ' The zones tab is used, and the account is the shared seed account, so Resembrar
            ' again wraps the test.
            AbrirCuenta("001", "0001", 2)
            En(Sub()
                   Dim f = Cuentas()
                   f.btnCancelarZona.PerformClick()
                   f.txtNroZona.Text = "4"
                   f.txtNombreZona.Text = "PATIO"
                   f.txtDescripcionZona.Text = "Barrera patio"
                   f.txtCamaraZona.Text = "CAM4"
                   ' PATIO is stored with procede 2, interna 0 and externa 1, as its expected row
                   ' shows.
                   f.RadEXTERNA.Checked = True
                   f.radSMS.Checked = True
                   f.btnGuardarZona.PerformClick()

                   ' Choosing LIVING loads its saved radio state (INTERNA) before the description
                   ' and the RadTormenta choice are changed.
                   ElegirFila(f.tablaZonas, 1, "2")
                   Assert.Equal("LIVING", f.txtNombreZona.Text)
                   Assert.True(f.RadINTERNA.Checked)
                   f.txtDescripcionZona.Text = "Doble tecnologia living"
                   f.RadTormenta.Checked = True
                   f.btnGuardarZona.PerformClick()

                   ' Zone 3 (GARAGE) is marked with btnEliminarZona before the definitive delete,
                   ' and it does not appear in the table afterwards.
                   ElegirFila(f.tablaZonas, 1, "3")
                   f.btnEliminarZona.PerformClick()
               End Sub)
            Programa.Respuesta = DialogResult.Yes
            Try
                ' Unlike the contacts test, the messages from this delete are not checked; only
                ' the table contents at the end count.
                MensajesDe(Sub() Cuentas().btn_borra_definitiva_zonas.PerformClick())
            Finally
                Programa.Respuesta = DialogResult.OK
            End Try
            ' Zone 1 is marked only after the definitive delete, so it survives and is stored with
            ' chk_hab 0. Its reload line ends in "|deshabilitado".
            En(Sub()
                   ElegirFila(Cuentas().tablaZonas, 1, "1")
                   Cuentas().btnEliminarZona.PerformClick()
               End Sub)
            Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

            Dim base = Consulta("select nro_zona, nombre, descripcion, camara, procede, interna+0, externa+0, chk_hab+0 from zonas " &
                                "where cod_grupo = '001' and cod_cuenta = '0001' order by nro_zona")
            ' LIVING's camera is stored empty, which shows up as the blank field between the two
            ' "|" signs.
            Assert.Equal(New List(Of String) From {
                             "1|PUERTA PRINCIPAL|Magnetico puerta de entrada|CAM1|1|0|1|0",
                             "2|LIVING|Doble tecnologia living||1|1|0|1",
                             "4|PATIO|Barrera patio|CAM4|2|0|1|1"},
                         base.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToList())
            AbrirCuenta("001", "0001", 2)
            Assert.Equal(New List(Of String) From {"1|PUERTA PRINCIPAL|deshabilitado", "2|LIVING", "4|PATIO"},
                         Filas(Function(f) f.tablaZonas, 1, 2))
        Finally
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub ElSmsDePruebaLlegaAlServidor()
        ' There is no Resembrar here. The test only adds an sms_salientes row, and it measures
        ' that through the count taken before the click.
        AbrirCuenta("002", "0002", 1)
        Dim antes = CInt(Valor("select count(*) from sms_salientes"))
        En(Sub()
               Dim f = Cuentas()
               ElegirFila(f.tablaContactos, 1, "1")
               ' Button12 is offered only while a contact row is selected and SMS is ticked; the
               ' end of this test shows it hidden once SMS is unticked.
               Assert.True(f.Button12.Visible)
               f.Button12.PerformClick()
               Assert.True(f.confirmacion_sms.Visible)
           End Sub)
        Dim sms = Consulta("select cod_grupo, cod_cuenta, destino, texto, enviado+0 as enviado from sms_salientes order by id desc limit 1")
        Assert.Equal(antes + 1, CInt(Valor("select count(*) from sms_salientes")))
        ' enviado 0 means the message is queued, not yet marked as sent. Its destination is the
        ' selected contact's phone.
        Assert.Equal("002|0002|3514556677|0", String.Join("|", sms.Rows(0)("cod_grupo"), sms.Rows(0)("cod_cuenta"), sms.Rows(0)("destino"), sms.Rows(0)("enviado")))
        Assert.Contains("Ana Gomez", sms.Rows(0)("texto").ToString)
        ' Without "Habilitado para recibir SMS" the button is not offered.
        En(Sub()
               Assert.True(Cuentas().chk_sms_contactos.Checked)
               ' Disparar raises OnClick on the ticked box, which unticks it and hides Button12.
               Disparar(Cuentas().chk_sms_contactos, "OnClick")
           End Sub)
        Assert.False(En(Function() Cuentas().Button12.Visible))
    End Sub

    <Fact>
    Public Sub LosErroresDeCargaSeRechazanConSuMensaje()
        ' Nothing is saved in this test, so there is no Resembrar; the database count at the end
        ' proves it.
        AbrirCuenta("002", "0002", 1)
        ' The row count is kept so the end of the test can show that no rejected row reached the
        ' grid.
        Dim filas = En(Function() Cuentas().tablaContactos.Rows.Count)
        ' a contact without a phone
        Dim m = MensajesDe(Sub() Contacto("2", "Sin", "Telefono", "", False))
        Assert.Equal(New List(Of String) From {"Faltan Datos: Telefono"}, m)
        ' a phone with too few digits (Funciones_varias.numero_DDN)
        m = MensajesDe(Sub() Contacto("2", "Corto", "Numero", "351455", False))
        Assert.Single(m)
        ' Only the start of the message is compared, so the rest of the required phone format can
        ' change without breaking the test.
        Assert.StartsWith("El formato de teléfono debe ser:", m(0))
        ' letters never reach the phone box
        Assert.Equal("351-455 6677", En(Function()
                                              ' Typing letters into the phone box drops only the
                                              ' letters: "351-455a 6677x" becomes "351-455 6677",
                                              ' and dashes and spaces stay.
                                              Cuentas().txtTelefonoContacto.Text = "351-455a 6677x"
                                              Return Cuentas().txtTelefonoContacto.Text
                                          End Function))
        ' a zone without its number
        m = MensajesDe(Sub()
                           ' Index 2 is the zones tab, the same one AbrirCuenta opens with 2 in
                           ' the zone tests.
                           Cuentas().sstab2.SelectedIndex = 2
                           Cuentas().txtNroZona.Text = ""
                           Cuentas().txtNombreZona.Text = "SIN NUMERO"
                           Cuentas().btnGuardarZona.PerformClick()
                       End Sub)
        Assert.Equal(New List(Of String) From {"Faltan Datos: Nro de zona"}, m)
        Assert.Equal(filas, En(Function() Cuentas().tablaContactos.Rows.Count))
        ' Account 002-0002 has one zone, and the rejected zone did not add a second.
        Assert.Equal(1, En(Function() Cuentas().tablaZonas.Rows.Count))
        ' The one stored contact proves that none of the rejected rows was written.
        Assert.Equal("1", Valor("select count(*) from contactos where cod_grupo = '002' and cod_cuenta = '0002'"))
    End Sub

    <Fact>
    Public Sub ElNumeroPropuestoNoPisaOtraZonaNiOtroContacto()
        Resembrar()
        Try
            ' Zones 1, 2, 3 and 5: one more than the count would be zone 5.
            Ejecuta("insert into zonas (cod_grupo, cod_cuenta, nro_zona, nombre, chk_hab) values ('001', '0001', '5', 'SIRENA', 1)")
            AbrirCuenta("001", "0001", 2)
            ' Zones 1, 2, 3 and 5 are present, so the proposed zone number must be 6, one past the
            ' highest. One more than the count would propose 5, which is already taken.
            Assert.Equal({"5", "6"}, En(Function() {Cuentas().txtOrden.Text, Cuentas().txtNroZona.Text}))
            En(Sub()
                   Cuentas().txtNombreZona.Text = "PATIO"
                   Cuentas().btnGuardarZona.PerformClick()
               End Sub)
            Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))
            ' SIRENA keeps number 5 and PATIO takes 6, so saving left the existing zone untouched.
            Assert.Equal({"1|PUERTA PRINCIPAL", "2|LIVING", "3|GARAGE", "5|SIRENA", "6|PATIO"}, Consulta("select concat(nro_zona, '|', nombre) from zonas where cod_grupo = '001' and cod_cuenta = '0001' order by nro_zona").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Finally
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub ElAvisoDeContactoDeEmergenciaSigueALosContactosHabilitados()
        ' Rows are only marked in the grid and never saved, so the seed is left as it was.
        AbrirCuenta("001", "0001", 1)
        ' The seed has three enabled contacts, and the label is hidden. After removing orden 1,
        ' two remain and it stays hidden. After removing orden 3, one remains and the label shows,
        ' giving False, False, True.
        Dim avisos = En(Function()
                            Dim f = Cuentas()
                            Dim l As New List(Of Boolean) From {f.LABEL_CONTACTO_EMERGENCIA.Visible}
                            For Each orden In {"1", "3"}
                                ElegirFila(f.tablaContactos, 1, orden)
                                f.btnBorrarContacto.PerformClick()
                                l.Add(f.LABEL_CONTACTO_EMERGENCIA.Visible)
                            Next
                            Return l
                        End Function)
        Assert.Equal({False, False, True}, avisos)
    End Sub

    <Fact>
    Public Sub NuevoVaciaLosCuadrosDeCadaPestanaSinTocarLaGrilla()
        ' The form returned by AbrirCuenta is captured by the lambda below, so the later boxes are
        ' read from that same instance.
        Dim f = AbrirCuenta("001", "0001", 1)
        Dim r = En(Function()
                       Dim grillas() As DataGridView = {f.tablaContactos, f.tablaZonas, f.tablaUsuarios, f.tablaHP}
                       ' Every grid's row count is taken first, so the final comparison proves the
                       ' four clear buttons leave every grid unchanged.
                       Dim antes = grillas.Select(Function(g) g.RowCount).ToArray()
                       ElegirFila(f.tablaContactos, 1, "2")
                       f.Button6.PerformClick()
                       f.sstab2.SelectedTab = f.TabPage1
                       ElegirFila(f.tablaZonas, 1, "2")
                       f.Button7.PerformClick()
                       f.sstab2.SelectedTab = f.TabPage3
                       ElegirFila(f.tablaUsuarios, 1, "1")
                       f.Button8.PerformClick()
                       f.sstab2.SelectedTab = f.TabPage6
                       ClicFila(f.tablaHP, 0, 1)
                       f.Button10.PerformClick()
                       ' The expected "5|||4||||||" means that only txtOrden and txtNroZona are
                       ' refilled, with the next contact (5) and next zone (4) numbers. Every
                       ' other box is empty after its tab's button.
                       Return New Object() {String.Join("|", f.txtOrden.Text, f.txtNombreContacto.Text, f.txtTelefonoContacto.Text, f.txtNroZona.Text, f.txtNombreZona.Text,
                                                        f.txtNombreUsuario.Text, f.txtClaveUsuario.Text, f.cmbDiaHP.Text, f.horas_text.Text, f.txtToleranciaHP.Text),
                                            antes.SequenceEqual(grillas.Select(Function(g) g.RowCount))}
                   End Function)
        Assert.Equal("5|||4||||||", r(0))
        Assert.True(CBool(r(1)))
    End Sub

    <Fact>
    Public Sub ElGrabarNoDaPorGrabadoLoQueNoGrabo()
        Resembrar()
        Try
            ' a row that is not written and whose retry is declined fails the save
            Programa.Respuesta = DialogResult.No
            For Each tabla In {"contactos", "zonas", "usuarios_permitidos"}
                AbrirCuenta("001", "0001")
                ' Renaming the table makes every write to it fail while the loaded form stays as
                ' it is. The Finally puts the name back even when an assertion fails.
                Ejecuta("rename table " & tabla & " to " & tabla & "_x")
                Try
                    Dim mensajes = Grabar()
                    Assert.Contains(mensajes, Function(m) m.StartsWith("No se han grabado correctamente los datos"))
                    Assert.DoesNotContain(mensajes, Function(m) m.Contains("fué guardada satisfactoriamente"))
                Finally
                    Ejecuta("rename table " & tabla & "_x to " & tabla)
                End Try
            Next
            Programa.Respuesta = DialogResult.OK
            ' contacts without Orden are skipped, not waited for
            Ejecuta("update contactos set orden = '' where cod_grupo = '001' and cod_cuenta = '0001'")
            AbrirCuenta("001", "0001")
            ' Grabar runs on its own task, so a save that never ends fails the Wait after 60000 ms
            ' instead of blocking the whole test run.
            Dim grabado = Threading.Tasks.Task.Run(Function() Grabar())
            Assert.True(grabado.Wait(60000), "Grabar did not end")
            Assert.Contains(grabado.Result, Function(m) m.Contains("fué guardada satisfactoriamente"))
        Finally
            Programa.Respuesta = DialogResult.OK
            Resembrar()
        End Try
    End Sub

End Class
