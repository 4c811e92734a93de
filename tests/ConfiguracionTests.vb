''' <summary>
''' The Configuración menu's maintenance forms, run as a user runs them: log in, open the form from
''' frmMain's menu, fill, click. Each job's result is read in the stand-in's database and on the
''' form opened again (after a new login where the form's list comes from the login's precarga).
''' </summary>
Public Class ConfiguracionTests

    ''' <summary>Picks an item of a combo as the user does (selection, then the combo's Click).</summary>
    Private Shared Sub Elegir(ByVal combo As ComboBox, ByVal item As String)
        ' IndexOf gives -1 for an item not in the list, and SelectedIndex = -1 clears the
        ' selection instead of raising an error, so a missing item shows up as empty fields rather
        ' than as a failure here. OnClick is a protected member of Control, so the Click is raised
        ' through Disparar by name rather than called directly, after the selection is already
        ' set.
        combo.SelectedIndex = combo.Items.IndexOf(item)
        Disparar(combo, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Textos(ByVal combo As ComboBox) As List(Of String)
        ' Items holds plain objects; each is turned into its ToString text so the tests can
        ' compare the list with strings such as "009" or "1:admin".
        Return combo.Items.Cast(Of Object).Select(Function(i) i.ToString).ToList()
    End Function

    ' ---------------------------------------------------------------------------------------- Grupos
    <Fact>
    Public Sub GruposCreaVeActualizaYBorraUnGrupo()
        ' Removes a group 009 left behind by an earlier failed run, since the duplicate-code test
        ' shows that creating an existing code is refused.
        Ejecuta("delete from grupos where cod_grupo = '009'")
        Entrar("admin", "admin")
        En(Sub()
               ZalteTix.My.MyProject.Forms.frmMain.GruposToolStripMenuItem.PerformClick()
               Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
               ' On this form the new group is typed into txtCodGrupo and the txtNUEVO fields and
               ' created with Button1; txtNombre and txtDescripcion are the fields of the group
               ' picked in cmbGrupos.
               f.txtCodGrupo.Text = "009"
               f.txtNUEVONombre.Text = "Mendoza"
               f.txtNUEVODescripcion.Text = "Cuentas de Mendoza"
               f.Button1.PerformClick()
               f.Close()
           End Sub)
        ' The name typed as "Mendoza" is expected back as "MENDOZA" while the description keeps
        ' its case, so the assertion holds only if the form upper-cases the name alone.
        Assert.Equal("MENDOZA|Cuentas de Mendoza", Valor("select concat(nombre, '|', descripcion) from grupos where cod_grupo = '009'"))

        ' The list comes from the login's precarga: a new login shows the new group.
        Entrar("admin", "admin")
        Assert.Equal("MENDOZA|Cuentas de Mendoza", En(Function()
                                                           ZalteTix.My.MyProject.Forms.frmMain.GruposToolStripMenuItem.PerformClick()
                                                           Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
                                                           ' The combo lists the group codes, so 009 is picked
                                                           ' by its code; this function leaves the form open
                                                           ' with 009 shown, which the next block relies on.
                                                           Elegir(f.cmbGrupos, "009")
                                                           Return f.txtNombre.Text & "|" & f.txtDescripcion.Text
                                                       End Function))
        En(Sub()
               ' No menu click here: f is the form still open from the block above, with 009
               ' picked, so the update goes to that group.
               Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
               f.txtNombre.Text = "MENDOZA SUR"
               f.txtDescripcion.Text = "Sur de Mendoza"
               f.btnActualizar.PerformClick()
               f.Close()
           End Sub)
        ' The new name is typed in capitals already, so the row is expected to hold it exactly as
        ' typed.
        Assert.Equal("MENDOZA SUR|Sur de Mendoza", Valor("select concat(nombre, '|', descripcion) from grupos where cod_grupo = '009'"))
        ' No new login before this check: 009 is already in the list from the last login, and
        ' picking it again is expected to show the updated name and description.
        Assert.Equal("MENDOZA SUR|Sur de Mendoza", En(Function()
                                                           ZalteTix.My.MyProject.Forms.frmMain.GruposToolStripMenuItem.PerformClick()
                                                           Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
                                                           Elegir(f.cmbGrupos, "009")
                                                           Return f.txtNombre.Text & "|" & f.txtDescripcion.Text
                                                       End Function))

        En(Sub()
               ' Again the form left open above, with 009 picked, so btneliminar deletes that
               ' group.
               Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
               f.btneliminar.PerformClick()
               f.Close()
           End Sub)
        ' The query finds no row once the group is gone, and Valor is expected to give Nothing for
        ' that.
        Assert.Null(Valor("select cod_grupo from grupos where cod_grupo = '009'"))
        Entrar("admin", "admin")
        ' After another login the combo's texts must no longer hold 009; the form is closed before
        ' the list is returned so it does not stay open into the next test.
        Assert.DoesNotContain("009", En(Function()
                                            ZalteTix.My.MyProject.Forms.frmMain.GruposToolStripMenuItem.PerformClick()
                                            Dim lista = Textos(ZalteTix.My.MyProject.Forms.frmGrupos.cmbGrupos)
                                            ZalteTix.My.MyProject.Forms.frmGrupos.Close()
                                            Return lista
                                        End Function))
    End Sub

    <Fact>
    Public Sub GruposRechazaUnCodigoRepetido()
        ' The test depends on a group 001 named Rosario existing before it runs, as the last
        ' assertion shows.
        Entrar("admin", "admin")
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.GruposToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmGrupos
                                      f.txtCodGrupo.Text = "001"
                                      f.txtNUEVONombre.Text = "Otro"
                                      f.Button1.PerformClick()
                                      f.Close()
                                  End Sub)
        ' StartsWith is used because the message may carry more text after this phrase.
        Assert.Contains(mensajes, Function(m) m.StartsWith("Ese codigo de grupo ya existe"))
        ' The existing row keeps its name "Rosario", so the refused create did not overwrite group
        ' 001 with "Otro".
        Assert.Equal("Rosario", Valor("select nombre from grupos where cod_grupo = '001'"))
    End Sub

    ' ----------------------------------------------------------- Tipos de Cuenta and Equipos
    ''' <summary>
    ''' Creates, views, renames and deletes an entry through a form of frmTiposDeCuentas' layout (new name and
    ''' description + btnCrear; the combo; txtNombre/txtDescripcion + btnActualizar; btnEliminar), reading
    ''' the table (sql gives the description of the name @p0) and the form opened again after a new login.
    ''' </summary>
    Private Shared Sub CreaVeRenombraYBorra(ByVal menu As Func(Of ToolStripMenuItem), ByVal forma As Func(Of Form), ByVal combo As String,
                                            ByVal sql As String, ByVal nombre As String, ByVal nuevoNombre As String, ByVal descripcion As String)
        ' Finds a control by name anywhere under the form (searchAll True) and takes the first
        ' match; Controls.Find returns an empty array when no control has that name, and (0) then
        ' throws IndexOutOfRangeException, so every name used below must exist on both forms.
        ' forma() is called on each lookup so the form instance current at that moment is
        ' searched.
        Dim c = Function(n As String) forma().Controls.Find(n, True)(0)
        ' Opens the form from the menu, picks entry n in the combo named by combo and returns
        ' name|description, for example "RURAL|Campo"; the form stays open so the block that
        ' follows acts on that pick.
        Dim ver = Function(n As String) En(Function()
                                                 menu().PerformClick()
                                                 Elegir(c(combo), n)
                                                 Return c("txtNombre").Text & "|" & c("txtDescripcion").Text
                                             End Function)
        Entrar("admin", "admin")
        En(Sub()
               menu().PerformClick()
               ' Text belongs to Control, so the found controls need no cast here; the buttons
               ' below are cast to Button because PerformClick is not a member of Control.
               c("txtNuevoNombre").Text = nombre
               c("txtNuevoDescripcion").Text = descripcion
               CType(c("btnCrear"), Button).PerformClick()
               forma().Close()
           End Sub)
        ' sql takes the name as @p0, and the name is looked up upper-cased: "Rural" is searched as
        ' "RURAL" and must give the description "Campo".
        Assert.Equal(descripcion, Valor(sql, nombre.ToUpper))

        Entrar("admin", "admin")
        ' A new login comes first because the created entry is only expected in the combo after
        ' it.
        Assert.Equal(nombre.ToUpper & "|" & descripcion, ver(nombre.ToUpper))
        En(Sub()
               ' Only the name is changed; the description box keeps what the pick filled in, so
               ' the saved row is expected to keep "Campo".
               c("txtNombre").Text = nuevoNombre
               CType(c("btnActualizar"), Button).PerformClick()
               forma().Close()
           End Sub)
        ' The rename must update the same row rather than add one: the new name gives the old
        ' description and the old name gives nothing.
        Assert.Equal(descripcion, Valor(sql, nuevoNombre.ToUpper))
        Assert.Null(Valor(sql, nombre.ToUpper))

        Entrar("admin", "admin")
        Assert.Equal(nuevoNombre.ToUpper & "|" & descripcion, ver(nuevoNombre.ToUpper))
        En(Sub()
               ' Deletes the entry picked by ver in the form it left open.
               CType(c("btnEliminar"), Button).PerformClick()
               forma().Close()
           End Sub)
        Assert.Null(Valor(sql, nuevoNombre.ToUpper))
        Entrar("admin", "admin")
        ' The combo is read after yet another login, so the list reflects the table after the
        ' delete; the form is closed before the list is returned.
        Assert.DoesNotContain(nuevoNombre.ToUpper, En(Function()
                                                          menu().PerformClick()
                                                          Dim lista = Textos(c(combo))
                                                          forma().Close()
                                                          Return lista
                                                      End Function))
    End Sub

    <Fact>
    Public Sub TiposDeCuentaCreaVeRenombraYBorraUnTipo()
        ' Clears both names the test uses, the created one and the renamed one, written in
        ' capitals as the form stores them, so a run that stopped midway does not make the next
        ' create fail.
        Ejecuta("delete from tipo_cuenta where nom_tipo_cuenta in ('RURAL', 'AGRO')")
        ' Menu item and form are passed as functions, not as objects: a form closed with Close is
        ' disposed, and the My.Forms default instance then gives a new form on the next read, so
        ' an object captured once would go stale after the first Close.
        CreaVeRenombraYBorra(Function() ZalteTix.My.MyProject.Forms.frmMain.TiposDeCuentaToolStripMenuItem, Function() ZalteTix.My.MyProject.Forms.frmTiposDeCuentas,
                             "cmbTiposdeCuentas", "select descripcion from tipo_cuenta where nom_tipo_cuenta = @p0", "Rural", "Agro", "Campo")
    End Sub

    <Fact>
    Public Sub EquiposCreaVeRenombraYBorraUnTipoDeAlarma()
        ' Same steps on the alarm types table, with its own combo name and its own query by
        ' nom_alarma.
        Ejecuta("delete from alarmas where nom_alarma in ('NAPCO 1000', 'NAPCO 2000')")
        CreaVeRenombraYBorra(Function() ZalteTix.My.MyProject.Forms.frmMain.EquiposToolStripMenuItem, Function() ZalteTix.My.MyProject.Forms.frmTipoAlarma,
                             "cmbTiposDeAlarmas", "select descripcion from alarmas where nom_alarma = @p0", "Napco 1000", "Napco 2000", "Panel Napco")
    End Sub

    ' ------------------------------------------------------------------------------- Minoristas
    <Fact>
    Public Sub MinoristasMuestraGrabaUnoNuevoYUnCambio()
        ' Removes a MIN3 retailer left by an earlier run so that the code is new when typed below.
        Ejecuta("delete from minoristas where cod_minorista = 'MIN3'")
        Entrar("admin", "admin")
        ' View: picking a retailer shows its data.
        Assert.Equal("Alarmas Sur|sur@minorista.example|Alarmas Sur S.A.", En(Function()
                                                                                 ZalteTix.My.MyProject.Forms.frmMain.MinoristasToolStripMenuItem.PerformClick()
                                                                                 Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
                                                                                 ' Only SelectedIndex is set here, with no Click
                                                                                 ' raised as Elegir does, so the fields are expected
                                                                                 ' to fill from the selection change alone.
                                                                                 f.cmbMinorista.SelectedIndex = f.cmbMinorista.Items.IndexOf("MIN2")
                                                                                 Return f.txtNombre.Text & "|" & f.txtMail.Text & "|" & f.txtRazonSocial.Text
                                                                             End Function))
        ' A new one: a code not in the list clears the fields.
        Dim mensajes = MensajesDe(Sub()
                                      ' The form from the block above is still open, with MIN2
                                      ' shown.
                                      Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
                                      ' The code is set through Text rather than SelectedIndex,
                                      ' since MIN3 is not an item of the list.
                                      f.cmbMinorista.Text = "MIN3"
                                      ' Focus is moved off the code combo before any field is
                                      ' filled, so whatever the form does on leaving the combo
                                      ' happens first and does not wipe the values typed after it.
                                      f.txtNombre.Focus()
                                      f.txtNombre.Text = "Alarmas Oeste"
                                      f.txtDireccion.Text = "San Juan 10, Mendoza"
                                      ' The two mails are typed with a space after the semicolon;
                                      ' the saved row is expected to hold them joined with no
                                      ' space.
                                      f.txtMail.Text = "oeste@minorista.example; ventas@minorista.example"
                                      f.txtTel1.Text = "2614333333"
                                      f.txtClaveMinorista.Text = "alta3"
                                      f.txtHK.Text = "HK003"
                                      f.txtRazonSocial.Text = "Alarmas Oeste S.A."
                                      ' Index 1 is expected to be stored as habilitado 1 and shown
                                      ' as "Habilitado"; index 2, used below, as 2 and
                                      ' "Suspendido".
                                      f.cmbEstado.SelectedIndex = 1
                                      ' command1 is the save button; the same button creates here
                                      ' and updates MIN3 further down.
                                      f.command1.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("AGREGADO CON EXITO"))
        ' Some fields the form fills (address, phone, password, business name) are not checked
        ' here; only name, mail, state and codigo are.
        Assert.Equal("Alarmas Oeste|oeste@minorista.example;ventas@minorista.example|1|HK003", Valor("select concat(nom_minorista, '|', mail_minorista, '|', habilitado, '|', codigo) from minoristas where cod_minorista = 'MIN3'"))

        ' Seen after a new login (the list comes from the login's precarga), then changed.
        Entrar("admin", "admin")
        Assert.Equal("Alarmas Oeste|oeste@minorista.example;ventas@minorista.example|Habilitado", En(Function()
                                                                                                       ZalteTix.My.MyProject.Forms.frmMain.MinoristasToolStripMenuItem.PerformClick()
                                                                                                       Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
                                                                                                       ' The pick is made after a new login, so MIN3 must
                                                                                                       ' have come into the list through the login.
                                                                                                       f.cmbMinorista.SelectedIndex = f.cmbMinorista.Items.IndexOf("MIN3")
                                                                                                       Return f.txtNombre.Text & "|" & f.txtMail.Text & "|" & f.cmbEstado.Text
                                                                                                   End Function))
        En(Sub()
               Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
               ' Only the second phone and the state change; the name must stay as it was saved.
               f.txtTel2.Text = "2614444444"
               f.cmbEstado.SelectedIndex = 2
               f.command1.PerformClick()
               f.Close()
           End Sub)
        ' habilitado 2 follows from SelectedIndex 2, and the name "Alarmas Oeste" is unchanged by
        ' the second save.
        Assert.Equal("2614444444|2|Alarmas Oeste", Valor("select concat(tel2, '|', habilitado, '|', nom_minorista) from minoristas where cod_minorista = 'MIN3'"))
        Assert.Equal("Alarmas Oeste|2614444444|Suspendido", En(Function()
                                                                   ZalteTix.My.MyProject.Forms.frmMain.MinoristasToolStripMenuItem.PerformClick()
                                                                   Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
                                                                   f.cmbMinorista.SelectedIndex = f.cmbMinorista.Items.IndexOf("MIN3")
                                                                   ' The result is built before Close, since the form's
                                                                   ' controls are not read after it is closed.
                                                                   Dim r = f.txtNombre.Text & "|" & f.txtTel2.Text & "|" & f.cmbEstado.Text
                                                                   f.Close()
                                                                   Return r
                                                               End Function))
        ' Deletes MIN3 again at the end so the row does not stay in the table after the test.
        Ejecuta("delete from minoristas where cod_minorista = 'MIN3'")
    End Sub

    <Fact>
    Public Sub MinoristasRechazaUnMailVacio()
        Entrar("admin", "admin")
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.MinoristasToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmAltaMinoristas
                                      ' MIN2 is picked first so its data fills the form; then the
                                      ' mail is cleared and the name changed, and the save must be
                                      ' refused.
                                      f.cmbMinorista.SelectedIndex = f.cmbMinorista.Items.IndexOf("MIN2")
                                      f.txtMail.Text = ""
                                      f.txtNombre.Text = "Otro nombre"
                                      f.command1.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("El mail está vacio - NO GRABADO"))
        ' Neither the name nor the mail of MIN2 may have changed: the refused save wrote nothing.
        Assert.Equal("Alarmas Sur|sur@minorista.example", Valor("select concat(nom_minorista, '|', mail_minorista) from minoristas where cod_minorista = 'MIN2'"))
    End Sub

    ' ------------------------------------------------------------------------------- Operadores
    <Fact>
    Public Sub OperadoresListaCreaYActualizaUnOperador()
        ' Removes an oper9 left by an earlier run so the save below creates it.
        Ejecuta("delete from n_operadores where username = 'oper9'")
        Entrar("admin", "admin")
        Dim lista = En(Function()
                           ZalteTix.My.MyProject.Forms.frmMain.OperadoresToolStripMenuItem.PerformClick()
                           Return Textos(ZalteTix.My.MyProject.Forms.frmOperadores.cmbOperadores)
                       End Function)
        ' The combo starts with a "NUEVO OPERADOR" entry ahead of the operators, who are listed as
        ' code:username, for example "1:admin" and "5:mino".
        Assert.Equal("NUEVO OPERADOR", lista(0))
        Assert.Contains("1:admin", lista)
        Assert.Contains("5:mino", lista)

        Dim mensajes = MensajesDe(Sub()
                                      ' The form just opened is filled with no operator picked,
                                      ' and btnGuardar is expected to create a new one.
                                      Dim f = ZalteTix.My.MyProject.Forms.frmOperadores
                                      f.txtUsername.Text = "oper9"
                                      f.txtClave.Text = "nueve"
                                      f.txtClave2.Text = "nueve"
                                      f.txtNombre.Text = "Nora"
                                      f.txtApellido.Text = "Nueva"
                                      f.txtDireccion.Text = "Oficina central"
                                      f.txtTelefono.Text = "3414000009"
                                      f.btnGuardar.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains("Nuevo operador creado con éxito", mensajes)
        ' cod is kept because the combo shows operators as code:username, so oper9's entry is
        ' found below as cod & ":oper9".
        Dim cod = Valor("select cod_operador from n_operadores where username = 'oper9'")
        ' The password is stored as typed, and activo is expected to be "SI" though no field of
        ' this save sets it.
        Assert.Equal("nueve|Nora|Nueva|SI", Valor("select concat(clave, '|', nom_operador, '|', ape_operador, '|', activo) from n_operadores where username = 'oper9'"))

        ' The form is opened again with no new login and oper9 is already expected in its list.
        Assert.Equal("oper9|Nora|Nueva", En(Function()
                                                 ZalteTix.My.MyProject.Forms.frmMain.OperadoresToolStripMenuItem.PerformClick()
                                                 Dim f = ZalteTix.My.MyProject.Forms.frmOperadores
                                                 f.cmbOperadores.SelectedIndex = f.cmbOperadores.Items.IndexOf(cod & ":oper9")
                                                 Return f.txtUsername.Text & "|" & f.txtNombre.Text & "|" & f.txtApellido.Text
                                             End Function))
        mensajes = MensajesDe(Sub()
                                  ' Same open form with oper9 picked, so btnGuardar now updates
                                  ' instead of creating; cmbActivo is set through its Text.
                                  Dim f = ZalteTix.My.MyProject.Forms.frmOperadores
                                  f.txtApellido.Text = "Cambiada"
                                  f.cmbActivo.Text = "NO"
                                  f.btnGuardar.PerformClick()
                                  f.Close()
                              End Sub)
        Assert.Contains("Datos Actualizados con éxito", mensajes)
        Assert.Equal("Cambiada|NO", Valor("select concat(ape_operador, '|', activo) from n_operadores where username = 'oper9'"))
        ' The audit keeps the change without the password.
        Assert.Contains("ape_operador=Cambiada", Valor("select dato from auditoria order by id desc limit 1"))
        ' order by id desc limit 1 takes the newest audit row, so these checks only hold if
        ' nothing else writes to the audit after the update.
        Assert.DoesNotContain("nueve", Valor("select dato from auditoria order by id desc limit 1"))
        ' The form is opened again and oper9 picked, so the last name and active flag come from a
        ' fresh load.
        Assert.Equal("Cambiada|NO", En(Function()
                                            ZalteTix.My.MyProject.Forms.frmMain.OperadoresToolStripMenuItem.PerformClick()
                                            Dim f = ZalteTix.My.MyProject.Forms.frmOperadores
                                            f.cmbOperadores.SelectedIndex = f.cmbOperadores.Items.IndexOf(cod & ":oper9")
                                            Dim r = f.txtApellido.Text & "|" & f.cmbActivo.Text
                                            f.Close()
                                            Return r
                                        End Function))
        ' Deletes oper9 at the end so the row does not stay in the table after the test.
        Ejecuta("delete from n_operadores where username = 'oper9'")
    End Sub

    <Fact>
    Public Sub OperadoresRechazaDatosFaltantesOClavesDistintas()
        Entrar("admin", "admin")
        ' Each try opens the form anew, fills username, both passwords and the name, saves,
        ' closes, and gives the messages shown, so one try does not carry state into the next.
        Dim Intento = Function(usuario As String, clave As String, clave2 As String)
                          Return MensajesDe(Sub()
                                                ZalteTix.My.MyProject.Forms.frmMain.OperadoresToolStripMenuItem.PerformClick()
                                                Dim f = ZalteTix.My.MyProject.Forms.frmOperadores
                                                f.txtUsername.Text = usuario
                                                f.txtClave.Text = clave
                                                f.txtClave2.Text = clave2
                                                f.txtNombre.Text = "Nora"
                                                f.btnGuardar.PerformClick()
                                                f.Close()
                                            End Sub)
                      End Function
        ' The three tries each leave out one thing: an empty username, an empty first password,
        ' and two passwords that differ.
        Assert.Contains("Falta <Nombre de Usuario> para el operador", Intento("", "nueve", "nueve"))
        Assert.Contains("Falta <CLAVE> para el operador", Intento("oper9", "", "nueve"))
        Assert.Contains("No coinciden las claves, ingreselas nuevamente", Intento("oper9", "nueve", "otra"))
        ' None of the three refused tries may have created oper9.
        Assert.Null(Valor("select cod_operador from n_operadores where username = 'oper9'"))
    End Sub

    ' ------------------------------------------------------------------------ Operadores Parser
    <Fact>
    Public Sub ParserAgregaGuardaBloqueaDesbloqueaReseteaYBorra()
        ' Removes a tecnico9 left by an earlier run, including one the soft delete below would
        ' otherwise leave in the table.
        Ejecuta("delete from n_operadores_parser where username = 'tecnico9'")
        Entrar("admin", "admin")
        ' Add and save.
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                      ' Button3 is pressed before the fields are typed, and
                                      ' Button2 saves.
                                      f.Button3.PerformClick()
                                      f.txtUsuario.Text = "tecnico9"
                                      f.txtContrasenia.Text = "12345"
                                      f.txtNombreApellido.Text = "Tito Tecnico"
                                      f.txtTelefono.Text = "3415550009"
                                      f.cmbGrupo.Text = "001"
                                      f.cmbMinorista.Text = "MIN1"
                                      ' chk0 is cleared before saving; the row check below expects
                                      ' dias 63 and bloqueado 0 for this new user.
                                      f.chk0.Checked = False
                                      f.Button2.PerformClick()
                                  End Sub)
        Assert.Contains("Se han grabado los cambios", mensajes)
        Dim cod = Valor("select cod_operador from n_operadores_parser where username = 'tecnico9'")
        Assert.Equal("12345|Tito Tecnico|001|MIN1|63|0", Valor("select concat(clave, '|', nombre_apellido, '|', grupo, '|', minorista, '|', dias, '|', bloqueado) from n_operadores_parser where username = 'tecnico9'"))

        ' The list shows it; picking it fills the fields; a change is saved, keeping the columns the form does not edit.
        Ejecuta("update n_operadores_parser set imei = '356938035643809', token = 7 where username = 'tecnico9'")
        En(Sub()
               Dim f = ZalteTix.My.MyProject.Forms.frmParser
               ' Column 1 of UsuariosParser holds the username, as the search with Columna further
               ' down also assumes.
               ElegirFila(f.UsuariosParser, 1, "tecnico9")
               f.txtNombreApellido.Text = "Tito Cambiado"
               f.Button2.PerformClick()
           End Sub)
        Assert.Equal("Tito Cambiado", Valor("select nombre_apellido from n_operadores_parser where username = 'tecnico9'"))
        Assert.Equal("356938035643809|7", Valor("select concat(imei, '|', token) from n_operadores_parser where username = 'tecnico9'"))

        ' Block (confirmed), then unblock.
        Programa.Respuesta = DialogResult.Yes
        ' Respuesta is set to Yes so the block's confirmation is answered yes; the Finally puts
        ' back OK even if the click throws, so later dialogs get the usual answer.
        Try
            mensajes = MensajesDe(Sub()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                      ElegirFila(f.UsuariosParser, 1, "tecnico9")
                                      f.Button8.PerformClick()
                                  End Sub)
        Finally
            Programa.Respuesta = DialogResult.OK
        End Try
        Assert.Contains("Usuario bloqueado", mensajes)
        ' Adding 0 to the flag makes the query give a number, which is compared with the text "1".
        Assert.Equal("1", Valor("select bloqueado+0 from n_operadores_parser where username = 'tecnico9'"))
        ' The form is closed and opened from the menu again, so the state shown comes from a fresh
        ' load rather than from the edited fields.
        Assert.Equal("Bloqueado", En(Function()
                                         ZalteTix.My.MyProject.Forms.frmParser.Close()
                                         ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                         Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                         ElegirFila(f.UsuariosParser, 1, "tecnico9")
                                         Return f.TxtEstado.Text
                                     End Function))
        ' Unblocking works on the row picked in the reopened form above; Respuesta is already back
        ' to OK here.
        mensajes = MensajesDe(Sub() ZalteTix.My.MyProject.Forms.frmParser.Button5.PerformClick())
        Assert.Contains("Se ha desbloqueado el técnico", mensajes)
        Assert.Equal("0", Valor("select bloqueado+0 from n_operadores_parser where username = 'tecnico9'"))

        ' Reset the IMEI.
        Ejecuta("update n_operadores_parser set imei = '356938035643809' where username = 'tecnico9'")
        ' The IMEI is set again in the table first, so the reset has a value to clear.
        mensajes = MensajesDe(Sub()
                                  Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                  ElegirFila(f.UsuariosParser, 1, "tecnico9")
                                  f.Button6.PerformClick()
                              End Sub)
        Assert.Contains("Se ha reseteado el IMEI", mensajes)
        ' A reset IMEI is expected to be stored as "0", not as an empty value or Nothing.
        Assert.Equal("0", Valor("select imei from n_operadores_parser where username = 'tecnico9'"))
        ' After reopening, the state reads Habilitado following the unblock, the IMEI box shows 0,
        ' and the name changed earlier is still there after block, unblock and reset.
        Assert.Equal("Habilitado|0|Tito Cambiado", En(Function()
                                                          ZalteTix.My.MyProject.Forms.frmParser.Close()
                                                          ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                                          Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                                          ElegirFila(f.UsuariosParser, 1, "tecnico9")
                                                          Return f.TxtEstado.Text & "|" & f.txtIMEI.Text & "|" & f.txtNombreApellido.Text
                                                      End Function))

        ' Delete (confirmed): it leaves the list.
        Programa.Respuesta = DialogResult.Yes
        Try
            ' Button4 deletes the row still picked in the open form; confirmation is answered Yes
            ' and OK is put back in the Finally.
            mensajes = MensajesDe(Sub() ZalteTix.My.MyProject.Forms.frmParser.Button4.PerformClick())
        Finally
            Programa.Respuesta = DialogResult.OK
        End Try
        Assert.Contains("Usuario borrado", mensajes)
        ' The delete keeps the row and clears chk_hab, so the user drops out of the list below
        ' while the table still holds it; hence the delete by hand after the check.
        Assert.Equal("0", Valor("select chk_hab+0 from n_operadores_parser where username = 'tecnico9'"))
        ' IndexOf gives -1 when tecnico9 is not in column 1 of the reloaded grid.
        Assert.Equal(-1, En(Function()
                                ZalteTix.My.MyProject.Forms.frmParser.Close()
                                ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                Dim fila = Columna(ZalteTix.My.MyProject.Forms.frmParser.UsuariosParser, 1).IndexOf("tecnico9")
                                ZalteTix.My.MyProject.Forms.frmParser.Close()
                                Return fila
                            End Function))
        ' Removes the row the soft delete left, so the retailer's operator below creates tecnico9
        ' from scratch.
        Ejecuta("delete from n_operadores_parser where username = 'tecnico9'")

        ' A retailer's operator keeps its retailer and group (preset, not editable) and saves its user with them.
        Entrar("mino", "mino")
        ' This time Button3 is not pressed and only user, password and phone are typed; the
        ' retailer and group boxes are expected to read MIN1 and 001 already for the login mino.
        Assert.Equal("MIN1|001", En(Function()
                                        ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                        Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                        f.txtUsuario.Text = "tecnico9"
                                        f.txtContrasenia.Text = "12345"
                                        f.txtTelefono.Text = "3415550009"
                                        Return f.cmbMinorista.Text & "|" & f.cmbGrupo.Text
                                    End Function))
        ' The messages of this save are not checked; the row in the table shows the result.
        MensajesDe(Sub() ZalteTix.My.MyProject.Forms.frmParser.Button2.PerformClick())
        En(Sub() ZalteTix.My.MyProject.Forms.frmParser.Close())
        ' Both values come from the login's preset, since this save never typed a retailer or
        ' group.
        Assert.Equal("MIN1|001", Valor("select concat(minorista, '|', grupo) from n_operadores_parser where username = 'tecnico9'"))
        ' Deletes tecnico9 at the end so the row does not stay in the table after the test.
        Ejecuta("delete from n_operadores_parser where username = 'tecnico9'")
    End Sub

    <Fact>
    Public Sub ParserRechazaUnaClaveCorta()
        Entrar("admin", "admin")
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.OperadoresParserToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmParser
                                      f.Button3.PerformClick()
                                      f.txtUsuario.Text = "tecnico8"
                                      ' A 4-digit password is refused, as the message asks for
                                      ' more than 4 digits, while "12345" passed in the test
                                      ' above.
                                      f.txtContrasenia.Text = "1234"
                                      f.txtTelefono.Text = "3415550008"
                                      f.Button2.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains("La contraseña debe tener más de 4 dígitos y ser numérica", mensajes)
        ' No row may have been written for tecnico8.
        Assert.Null(Valor("select cod_operador from n_operadores_parser where username = 'tecnico8'"))
    End Sub

    ' ---------------------------------------------------------------------------- Equivalencias
    <Fact>
    Public Sub EquivalenciasListaCreaGrabaYBorra()
        ' Clears both account numbers the test uses, the created 7777 and the 7778 it is changed
        ' to, in case an earlier run stopped midway.
        Ejecuta("delete from equivalencias where in_cuenta in ('7777', '7778')")
        Entrar("admin", "admin")
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.EquivalenciasToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmEquivalencias
                                      ' btnNuevo is pressed before the fields are typed, so
                                      ' btnAgregaGraba creates a new equivalence ("Creada") rather
                                      ' than updating one.
                                      f.btnNuevo.PerformClick()
                                      f.txtDriver.Text = "DRV1"
                                      f.txtCI.Text = "7777"
                                      f.cmbGS.Text = "002"
                                      f.txtCS.Text = "0002"
                                      f.btnAgregaGraba.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains("Creada con exito", mensajes)
        ' id is kept because in_cuenta changes below, so later lookups in the table and in the
        ' grid go by id.
        Dim id = Valor("select id from equivalencias where in_cuenta = '7777'")
        Assert.Equal("DRV1|002|0002", Valor("select concat(in_drv, '|', out_grupo, '|', out_cuenta) from equivalencias where in_cuenta = '7777'"))

        ' Listed when the form opens again; picked, changed and saved.
        Assert.Equal("DRV1|7777|002|0002", En(Function()
                                                   ZalteTix.My.MyProject.Forms.frmMain.EquivalenciasToolStripMenuItem.PerformClick()
                                                   Dim f = ZalteTix.My.MyProject.Forms.frmEquivalencias
                                                   ' The row whose column 0 holds id is found in the
                                                   ' grid and ClicFila is given column 1 of that row;
                                                   ' the fields are expected to fill from that pick.
                                                   ClicFila(f.DatosEquivalencias, Columna(f.DatosEquivalencias, 0).IndexOf(id), 1)
                                                   Return f.txtDriver.Text & "|" & f.txtCI.Text & "|" & f.cmbGS.Text & "|" & f.txtCS.Text
                                               End Function))
        ' With a row picked, btnAgregaGraba updates it instead of creating, so the expected
        ' message turns from "Creada" to "Actualizada".
        mensajes = MensajesDe(Sub()
                                  Dim f = ZalteTix.My.MyProject.Forms.frmEquivalencias
                                  f.txtCI.Text = "7778"
                                  f.cmbGS.Text = "001"
                                  f.btnAgregaGraba.PerformClick()
                                  f.Close()
                              End Sub)
        Assert.Contains("Actualizada con exito", mensajes)
        ' Looked up by id since in_cuenta itself changed from 7777 to 7778; the driver and
        ' out_cuenta, not touched, must keep DRV1 and 0002.
        Assert.Equal("DRV1|7778|001|0002", Valor("select concat(in_drv, '|', in_cuenta, '|', out_grupo, '|', out_cuenta) from equivalencias where id = @p0", id))

        Assert.Equal("7778|001", En(Function()
                                         ZalteTix.My.MyProject.Forms.frmMain.EquivalenciasToolStripMenuItem.PerformClick()
                                         Dim f = ZalteTix.My.MyProject.Forms.frmEquivalencias
                                         Dim fila = Columna(f.DatosEquivalencias, 0).IndexOf(id)
                                         ' The DataGridView indexer takes the column first and the
                                         ' row second, so these read columns 2 and 3 of the row
                                         ' with this id.
                                         Return f.DatosEquivalencias(2, fila).Value.ToString & "|" & f.DatosEquivalencias(3, fila).Value.ToString
                                     End Function))
        mensajes = MensajesDe(Sub()
                                  Dim f = ZalteTix.My.MyProject.Forms.frmEquivalencias
                                  ' The form from the block above is still open; the row is picked
                                  ' again by id before btnBorraSel deletes it.
                                  ClicFila(f.DatosEquivalencias, Columna(f.DatosEquivalencias, 0).IndexOf(id), 1)
                                  f.btnBorraSel.PerformClick()
                                  f.Close()
                              End Sub)
        Assert.Contains("Equivalencia eliminada", mensajes)
        Assert.Null(Valor("select id from equivalencias where id = @p0", id))
        ' The ids of column 0 are read after reopening, and the deleted id must not be among them.
        Assert.DoesNotContain(id, En(Function()
                                         ZalteTix.My.MyProject.Forms.frmMain.EquivalenciasToolStripMenuItem.PerformClick()
                                         Dim ids = Columna(ZalteTix.My.MyProject.Forms.frmEquivalencias.DatosEquivalencias, 0)
                                         ZalteTix.My.MyProject.Forms.frmEquivalencias.Close()
                                         Return ids
                                     End Function))
    End Sub

    ' -------------------------------------------------------------------------------- Feriados
    <Fact>
    Public Sub FeriadosListaAgregaYBorraUnDia()
        ' Removes a day with this description left by an earlier run, so only the one added below
        ' is found.
        Ejecuta("delete from feriados where descripcion = 'Dia de la Bandera'")
        Entrar("admin", "admin")
        Dim dias = En(Function()
                          ZalteTix.My.MyProject.Forms.frmMain.FeriadosNacionalesToolStripMenuItem.PerformClick()
                          ' Column 3 of detalle holds the description; the list must already hold
                          ' "Revolucion de Mayo" from the data present before the test.
                          Return Columna(ZalteTix.My.MyProject.Forms.frmFeriados.detalle, 3)
                      End Function)
        Assert.Contains("Revolucion de Mayo", dias)

        En(Sub()
               Dim f = ZalteTix.My.MyProject.Forms.frmFeriados
               ' The date uses the current year, while the row is expected to keep only day and
               ' month, 20 and 6.
               f.fecha.Value = New Date(Now.Year, 6, 20)
               f.txtDescripcion.Text = "Dia de la Bandera"
               ' Button3 adds the day and Button2, further down, deletes the one picked.
               f.Button3.PerformClick()
               f.Close()
           End Sub)
        Assert.Equal("20|6", Valor("select concat(dia, '|', mes) from feriados where descripcion = 'Dia de la Bandera'"))

        ' Listed when the form opens again; picked (its date shown) and deleted.
        Assert.Equal("20/06/" & Now.Year, En(Function()
                                                  ZalteTix.My.MyProject.Forms.frmMain.FeriadosNacionalesToolStripMenuItem.PerformClick()
                                                  Dim f = ZalteTix.My.MyProject.Forms.frmFeriados
                                                  ClicFila(f.detalle, Columna(f.detalle, 3).IndexOf("Dia de la Bandera"), 1)
                                                  ' With "dd/MM/yyyy", 20 June of the current year
                                                  ' gives "20/06/" followed by the year; the / in this
                                                  ' format is replaced by the current culture's date
                                                  ' separator, so the check expects a culture whose
                                                  ' separator is /.
                                                  Return f.fecha.Value.ToString("dd/MM/yyyy")
                                              End Function))
        En(Sub()
               ' The form from the block above is still open with the new day picked, so Button2
               ' deletes that day.
               Dim f = ZalteTix.My.MyProject.Forms.frmFeriados
               f.Button2.PerformClick()
               f.Close()
           End Sub)
        Assert.Null(Valor("select id from feriados where descripcion = 'Dia de la Bandera'"))
        Assert.DoesNotContain("Dia de la Bandera", En(Function()
                                                          ZalteTix.My.MyProject.Forms.frmMain.FeriadosNacionalesToolStripMenuItem.PerformClick()
                                                          Dim l = Columna(ZalteTix.My.MyProject.Forms.frmFeriados.detalle, 3)
                                                          ZalteTix.My.MyProject.Forms.frmFeriados.Close()
                                                          Return l
                                                      End Function))

        ' With the service out of reach a new day is told as not saved.
        Dim url = ZalteTix.WebService.Url
        ' The Finally restores the address even if the assertion fails, so later tests reach the
        ' service again.
        Try
            ' (the reload that follows tells that the list could not be read: the text before the error)
            Assert.Equal(New List(Of String) From {"Hubo un error al grabar", "No se pudo consultar el servidor"}, MensajesDe(Sub()
                                                                                             ' Assert.Equal on the list means exactly these two
                                                                                             ' messages, in this order; the address is changed
                                                                                             ' only after the form has opened and loaded its
                                                                                             ' list, so only the save and the reload after it
                                                                                             ' fail.
                                                                                             ZalteTix.My.MyProject.Forms.frmMain.FeriadosNacionalesToolStripMenuItem.PerformClick()
                                                                                             Dim f = ZalteTix.My.MyProject.Forms.frmFeriados
                                                                                             ' Port 1 on the local machine stands for an address
                                                                                             ' where no service answers.
                                                                                             ZalteTix.WebService.Url = "http://127.0.0.1:1/Admin/Admin.asmx"
                                                                                             f.txtDescripcion.Text = "Dia de la Bandera"
                                                                                             f.Button3.PerformClick()
                                                                                             f.Close()
                                                                                         End Sub).Select(Function(m) m.Split(":"c)(0)))
        Finally
            ' Puts back the address saved above.
            ZalteTix.WebService.Url = url
        End Try
    End Sub

    <Fact>
    Public Sub FeriadosNoBorraSinUnDiaElegido()
        Entrar("admin", "admin")
        Dim mensajes = MensajesDe(Sub()
                                      ZalteTix.My.MyProject.Forms.frmMain.FeriadosNacionalesToolStripMenuItem.PerformClick()
                                      Dim f = ZalteTix.My.MyProject.Forms.frmFeriados
                                      ' No row has been picked since the form opened, so Button2
                                      ' has no day to delete and must refuse.
                                      f.Button2.PerformClick()
                                      f.Close()
                                  End Sub)
        Assert.Contains("Debe seleccionar un día", mensajes)
        ' The table must still hold exactly 3 days, so nothing was deleted; the count relies on
        ' the days present before the tests and on the other test removing the day it added.
        Assert.Equal("3", Valor("select count(*) from feriados"))
    End Sub
End Class
