''' <summary>
''' Templates (Configuración > Plantillas, frmSenales) and technical services (Cuentas > Services,
''' frmModifServiciosTecnicos), run as a user runs them against the web service stand-in.
''' </summary>
Public Class PlantillasServiciosTests
    ''' <summary>
    ''' Each read goes through the VB My.Forms default instance, so after the form is closed and
    ''' disposed a read yields a new form.
    ''' </summary>
    Private Shared ReadOnly Property Senales As ZalteTix.frmSenales
        Get
            Return ZalteTix.My.MyProject.Forms.frmSenales
        End Get
    End Property

    ''' <summary>
    ''' This shortcut reads the services form through My.Forms, the same way as Senales.
    ''' </summary>
    Private Shared ReadOnly Property Servicios As ZalteTix.frmModifServiciosTecnicos
        Get
            Return ZalteTix.My.MyProject.Forms.frmModifServiciosTecnicos
        End Get
    End Property

    ''' <summary>Logs in and opens the form through its menu item, closing a copy left open by another test.</summary>
    Private Shared Sub Abrir(ByVal usuario As String, ByVal nombre As String, ByVal menu As Func(Of ToolStripMenuItem))
        ' The password is the same as the username, which holds for each user these tests log in
        ' with.
        Entrar(usuario, usuario)
        En(Sub()
               ' Application.OpenForms is looked up by the form's name. A copy left open by
               ' another test is closed, so the menu click opens the form afresh.
               Dim abierta = Application.OpenForms(nombre)
               If abierta IsNot Nothing Then abierta.Close()
               ' menu is a Func, so the item is read inside En after login, from the current
               ' frmMain.
               menu().PerformClick()
           End Sub)
    End Sub

    Private Shared Sub AbrirPlantillas()
        Abrir("admin", "frmSenales", Function() ZalteTix.My.MyProject.Forms.frmMain.PlantillasToolStripMenuItem)
    End Sub

    Private Shared Sub AbrirServicios()
        Abrir("admin", "frmModifServiciosTecnicos", Function() ZalteTix.My.MyProject.Forms.frmMain.ServicesToolStripMenuItem)
    End Sub

    ''' <summary>Fills a new service of 001-0001 (MIN1, INSTALACION) with the state, reason and amount given and saves it; returns the messages.</summary>
    Private Shared Function NuevoServicio(ByVal estado As String, ByVal motivo As String, Optional ByVal importe As String = "") As List(Of String)
        ' Each call starts with cmdnuevoservice, so the boxes describe a new order. importe
        ' defaults to an empty string, which the state test relies on.
        Return MensajesDe(Sub()
                              Servicios.cmdnuevoservice.PerformClick()
                              Servicios.cuenta_buscar.Text = "001-0001"
                              Servicios.txtcod_instalador.Text = "MIN1"
                              Servicios.cmbMinorista.Text = "MIN1"
                              Servicios.Txtcod_tipo_service.Text = "INSTALACION"
                              Servicios.cmbEstado.Text = estado
                              Servicios.Txtmotivo_alta.Text = motivo
                              Servicios.Txtimporte.Text = importe
                              Servicios.Cmdgrabaservice.PerformClick()
                          End Sub)
    End Function

    ' ---- Plantillas ----------------------------------------------------------------------------

    <Fact>
    Public Sub UnaPlantillaNuevaConUnaFilaAgregadaSeGrabaEnMsgAlarmas()
        ' Rows left by an earlier run are deleted first, so the count below holds only this run's
        ' template.
        Ejecuta("delete from msg_alarmas where protocolo = 'PRUEBA NUEVA'")
        AbrirPlantillas()
        Dim filas = En(Function()
                           ' optPlantilla1 picks the new-template mode, and btnNueva fills the
                           ' grid with one row per row of neptuno_senales, as the count check
                           ' shows.
                           Senales.optPlantilla1.Checked = True
                           Senales.txtNombre.Text = "Prueba nueva"
                           Senales.btnNueva.PerformClick()
                           Return Senales.Grilla.RowCount
                       End Function)
        Assert.Equal(CInt(Valor("select count(*) from neptuno_senales")), filas)
        Dim mensajes = MensajesDe(Sub()
                                      Senales.txtEvento.Text = "Robo garage"
                                      Senales.txtParametro.Text = "Zona 9"
                                      ' The lower-case "e130" is saved as E130, and the
                                      ' descriptions are stored upper-cased, as the concat check
                                      ' below shows.
                                      Senales.Evento.Text = "e130"
                                      Senales.Parametro.Text = "009"
                                      Senales.CodAccion.Text = "1"
                                      ' The code typed into row 0, column 3, before Agregar must
                                      ' stay in that row.
                                      Senales.Grilla.Item(3, 0).Value = "E100"
                                      Senales.btnAgregar.PerformClick()
                                      Senales.btnGrabar.PerformClick()
                                  End Sub)
        Assert.Contains("Operación realizada", mensajes)
        ' The saved template has the base rows plus the one added: filas + 1.
        Assert.Equal(filas + 1, CInt(Valor("select count(*) from msg_alarmas where protocolo = 'PRUEBA NUEVA'")))
        Assert.Equal("ROBO GARAGE|ZONA 9|1", Valor("select concat_ws('|', desc_codigo, desc_parametro, cod_accion) from msg_alarmas where protocolo = 'PRUEBA NUEVA' and codigo = 'E130' and parametro = '009'"))
        ' The rows from the base signal list carry the signal in the first columns and no action.
        Assert.Equal("E602|000|0", Valor("select concat_ws('|', desc_codigo, desc_parametro, cod_accion) from msg_alarmas where protocolo = 'PRUEBA NUEVA' and desc_codigo = 'E602'"))
        ' A code typed in the first row stays in that row; the rows left empty save no code.
        Assert.Equal("1", Valor("select count(*) from msg_alarmas where protocolo = 'PRUEBA NUEVA' and codigo = 'E100'"))
    End Sub

    <Fact>
    Public Sub UnaPlantillaNuevaBasadaEnOtraCopiaSusFilas()
        ' The data is reseeded first, so the source template holds its seeded rows whatever
        ' earlier tests changed.
        Resembrar()
        Ejecuta("delete from msg_alarmas where protocolo = 'BASADA'")
        AbrirPlantillas()
        Dim mensajes = MensajesDe(Sub()
                                      Senales.txtNombre.Text = "Basada"
                                      ' Choosing a template in cmbBasado and saving without
                                      ' btnNueva copies that template's rows, and the grid then
                                      ' shows its two rows.
                                      Senales.cmbBasado.SelectedItem = "[001] PLANTILLA RESIDENCIAL"
                                      Senales.btnGrabar.PerformClick()
                                  End Sub)
        Assert.Contains("Operación realizada", mensajes)
        Assert.Equal(2, En(Function() Senales.Grilla.RowCount))
        ' For a template built on another, the action column reads code:name, "1:LLAMAR
        ' CONTACTOS".
        Assert.Equal("1:LLAMAR CONTACTOS", En(Function() CStr(Senales.Grilla.Item(5, 0).Value)))
        ' Equal group_concat strings, ordered by codigo, show that every row and each of the five
        ' fields was copied.
        Assert.Equal(Valor("select group_concat(concat_ws('|', codigo, parametro, desc_codigo, desc_parametro, cod_accion) order by codigo) from msg_alarmas where protocolo = '[001] PLANTILLA RESIDENCIAL'"),
                     Valor("select group_concat(concat_ws('|', codigo, parametro, desc_codigo, desc_parametro, cod_accion) order by codigo) from msg_alarmas where protocolo = 'BASADA'"))
    End Sub

    <Fact>
    Public Sub UnaPlantillaExistenteSeModificaYSeGraba()
        ' msg_alarmas is counted first: editing an existing template writes n_m_grupal and must
        ' leave msg_alarmas unchanged.
        Dim alarmas = Valor("select count(*) from msg_alarmas")
        AbrirPlantillas()
        Try
            Dim filas = En(Function()
                               ' optPlantilla0 with a template chosen, then btnModificar, loads
                               ' that template's two rows for editing.
                               Senales.optPlantilla0.Checked = True
                               Senales.cmbPlantillas.SelectedItem = "[002] PLANTILLA COMERCIAL"
                               Senales.btnModificar.PerformClick()
                               Return Senales.Grilla.RowCount
                           End Function)
            Assert.Equal(2, filas)
            ' Here the action column reads name:code, "AVISAR POLICIA:4", and the edit types
            ' "LLAMAR CONTACTOS:1" in the same form.
            Assert.Equal("E130|ALARMA DE ROBO|AVISAR POLICIA:4", En(Function() Senales.Grilla.Item(0, 0).Value & "|" & Senales.Grilla.Item(2, 0).Value & "|" & Senales.Grilla.Item(4, 0).Value))
            Dim mensajes = MensajesDe(Sub()
                                          Senales.Grilla.Item(2, 0).Value = "ROBO EN COMERCIO"
                                          Senales.Grilla.Item(4, 0).Value = "LLAMAR CONTACTOS:1"
                                          Senales.Grilla.Item(7, 0).Value = "15"
                                          Senales.btnGrabar.PerformClick()
                                      End Sub)
            Assert.Contains("Operación realizada", mensajes)
            ' The edited row takes its description, action 1 and trestaura 15 from the grid, and
            ' keeps UZ Z, R130, 001 and restore action 3. The untouched E301 row keeps its own
            ' values.
            Assert.Equal("ROBO EN COMERCIO|Z|1|R130|001|15|3", Valor("select concat_ws('|', descripcion, UZ, cod_accion, r_codigo, r_parametro, trestaura, r_cod_accion) from n_m_grupal where cod_grupal = '002' and codigo = 'E130' and parametro = '001'"))
            Assert.Equal("CORTE DE ENERGIA|N|2|R301|000|10|3", Valor("select concat_ws('|', descripcion, UZ, cod_accion, r_codigo, r_parametro, trestaura, r_cod_accion) from n_m_grupal where cod_grupal = '002' and codigo = 'E301'"))
            Assert.Equal(alarmas, Valor("select count(*) from msg_alarmas"))
        Finally
            ' The template's rows in n_m_grupal were changed, so the data is reseeded even when an
            ' assertion fails.
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub ConsultarListaLosEventosSinComentarios()
        AbrirPlantillas()
        Dim lista = En(Function()
                           ' Button1 writes into TextBox1 the account and event number of each
                           ' event that has messages but no comment.
                           Senales.Button1.PerformClick()
                           Return Senales.TextBox1.Text.Trim
                       End Function)
        ' Events 3 and 5 have messages; 3 has an alarm comment.
        Assert.Equal("001-0001 5", lista)
        ' A call comment counts as well.
        Ejecuta("insert into log_comentarios_llamadas (cod_evento, fecha, operador, comentario) values (5, now(), 'prueba', 'llamada')")
        ' Once event 5 has a call comment, nothing is listed. The inserted comment is removed in
        ' Finally, found by its operator 'prueba'.
        Try
            lista = En(Function()
                           ' The box is cleared first, so the check sees only this run's output.
                           Senales.TextBox1.Text = ""
                           Senales.Button1.PerformClick()
                           Return Senales.TextBox1.Text.Trim
                       End Function)
            Assert.Equal("", lista)
        Finally
            Ejecuta("delete from log_comentarios_llamadas where operador = 'prueba'")
        End Try
    End Sub

    ' ---- Services ------------------------------------------------------------------------------

    <Fact>
    Public Sub UnServicioSeBuscaYSeLeeEnLasCajas()
        AbrirServicios()
        ' The account's lowest cod_service is the seeded order whose boxes are read below.
        Dim codigo = Valor("select min(cod_service) from services where cod_grupo = '001' and cod_cuenta = '0001'")
        ' A click on the list before any search, or on the blank row of an account without orders, loads nothing.
        Assert.Equal("", En(Function()
                                ' OnClick is raised before any search, and then row 0 of an
                                ' account without orders is clicked. Neither may fill
                                ' Txtcod_service.
                                Disparar(Servicios.tabla_service, "OnClick")
                                Servicios.cuenta_buscar.Text = "002-0002"
                                Servicios.CmdBuscaServicio.PerformClick()
                                ClicFila(Servicios.tabla_service, 0)
                                Return Servicios.Txtcod_service.Text
                            End Function))
        Dim leido = En(Function()
                           Servicios.cuenta_buscar.Text = "001-0001"
                           Servicios.CmdBuscaServicio.PerformClick()
                           ' ElegirFila picks the row whose column 8 equals the code; column 8 of
                           ' tabla_service holds cod_service.
                           ElegirFila(Servicios.tabla_service, 8, codigo)
                           Return String.Join("|", Servicios.Txtcod_service.Text, Servicios.txtNombre.Text, Servicios.Txtmotivo_alta.Text,
                                              Servicios.Txtcod_tipo_service.Text, Servicios.Txtcod_Tecnico.Text, Servicios.cmbEstado.Text)
                       End Function)
        ' The boxes show the code, name, reason, type, technician and state P of the seeded order.
        Assert.Equal(codigo & "|Juan|Bateria baja|REVISION|TEC1|P", leido)

        ' A retailer's search of another group's account lists none of its orders.
        Ejecuta("insert into services (cod_grupo, cod_cuenta, fechapedido, cod_instalador, cod_estado, motivo_alta) values ('002', '0002', now(), 'MIN1', 'P', 'PRUEBA GRUPO')")
        Try
            ' Logged in as mino, a search of 002-0002 must list none of its orders, even though
            ' one now exists.
            Abrir("mino", "frmModifServiciosTecnicos", Function() ZalteTix.My.MyProject.Forms.frmMain.ServicesToolStripMenuItem)
            Assert.DoesNotContain("002-0002", En(Function()
                                                      Servicios.cuenta_buscar.Text = "002-0002"
                                                      Servicios.CmdBuscaServicio.PerformClick()
                                                      Return Columna(Servicios.tabla_service, 0)
                                                  End Function))
        Finally
            ' The inserted order is removed in Finally, found by its reason text.
            Ejecuta("delete from services where motivo_alta = 'PRUEBA GRUPO'")
        End Try
    End Sub

    <Fact>
    Public Sub UnServicioNuevoSeGrabaSeModificaYSeBorra()
        AbrirServicios()
        ' The account's audit rows are counted first; the save and the delete each add one.
        Dim auditoria = CInt(Valor("select count(*) from auditoria where cod_grupo = '001' and cod_cuenta = '0001'"))
        Dim mensajes = NuevoServicio("P", "Sensor nuevo en garage", "1500.50")
        ' The save asks for confirmation, and the prompt is among the messages returned.
        Assert.Contains(mensajes, Function(m) m.StartsWith("Seguro quiere grabar"))
        ' The order is looked up by its reason text, because the database assigns the code.
        Dim codigo = Valor("select cod_service from services where motivo_alta = 'Sensor nuevo en garage'")
        Assert.NotNull(codigo)
        ' The amount 1500.50 keeps its two decimals; the other fields come from the boxes
        ' NuevoServicio filled.
        Assert.Equal("001|0001|MIN1|INSTALACION|P|1500.50", Valor("select concat_ws('|', cod_grupo, cod_cuenta, cod_instalador, cod_tipo_service, cod_estado, importe) from services where cod_service = @p0", codigo))
        Assert.Equal(auditoria + 1, CInt(Valor("select count(*) from auditoria where cod_grupo = '001' and cod_cuenta = '0001'")))

        ' Modify: pick its row, change the state and the reason, save.
        En(Sub()
               ' Picking the row loads the order, so the save becomes an update: state T and
               ' motivo_baja change, and motivo_alta stays.
               ElegirFila(Servicios.tabla_service, 8, codigo)
               Servicios.cmbEstado.Text = "T"
               Servicios.Txtmotivo_baja.Text = "Instalado"
               Servicios.Cmdgrabaservice.PerformClick()
           End Sub)
        Assert.Equal("T|Instalado|Sensor nuevo en garage", Valor("select concat_ws('|', cod_estado, motivo_baja, motivo_alta) from services where cod_service = @p0", codigo))
        ' The update writes exactly one audit line that starts with "Nupdate services" and ends
        ' with the order's cod_service condition.
        Assert.Equal("1", Valor("select count(*) from auditoria where dato like 'Nupdate services%' and dato like concat('%cod_service = ', @p0)", codigo))

        ' Delete it.
        mensajes = MensajesDe(Sub() Servicios.cmdBorra.PerformClick())
        ' The delete prompt names the code. Afterwards the row is gone, a second audit row exists,
        ' and the grid no longer lists it.
        Assert.Contains(mensajes, Function(m) m.StartsWith("Seguro quiere borrar el servicio tecnico " & codigo))
        Assert.Null(Valor("select cod_service from services where cod_service = @p0", codigo))
        Assert.Equal(auditoria + 2, CInt(Valor("select count(*) from auditoria where cod_grupo = '001' and cod_cuenta = '0001'")))
        Assert.DoesNotContain(codigo, En(Function() Columna(Servicios.tabla_service, 8)))
    End Sub

    <Fact>
    Public Sub ImprimeEscribeElReporteDelServicioYLoAbreConNotepad()
        ' Run from the built program's folder, as the README starts it: its shipped ruta.cfg names REPORTES there.
        Dim anterior = Environment.CurrentDirectory
        ' The path climbs four levels from the test assembly's folder to reach
        ' src/bin/Debug/net48.
        Environment.CurrentDirectory = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PlantillasServiciosTests).Assembly.Location), "..", "..", "..", "..", "src", "bin", "Debug", "net48")
        Dim carpeta = IO.Path.GetFullPath("REPORTES")
        ' Old reports for 001-0001 are deleted before and after the test, so exactly one new file
        ' can be checked.
        Array.ForEach(IO.Directory.GetFiles(carpeta, "001-0001 - *.txt"), AddressOf IO.File.Delete)
        Try
            AbrirServicios()
            Dim codigo = Valor("select min(cod_service) from services where cod_grupo = '001' and cod_cuenta = '0001'")
            Dim mensajes = MensajesDe(Sub()
                                          Servicios.cuenta_buscar.Text = "001-0001"
                                          Servicios.CmdBuscaServicio.PerformClick()
                                          ElegirFila(Servicios.tabla_service, 8, codigo)
                                          ' imprime writes the chosen order's report into
                                          ' REPORTES, and the message shown contains " archivo
                                          ' generado ".
                                          Servicios.imprime.PerformClick()
                                      End Sub)
            Assert.Contains(" archivo generado ", mensajes)
            Dim archivos = IO.Directory.GetFiles(carpeta, "001-0001 - *.txt")
            Assert.Single(archivos)
            Dim reporte = IO.File.ReadAllText(archivos(0))
            ' The report's header gives the order code and account with installer INS1 and
            ' technician TEC1, followed by the client's name, the reason and the zones.
            Assert.Contains("service Nº: " & codigo & " --- cuenta: 001-0001 --- instalador: INS1 --- tecnico: TEC1", reporte)
            Assert.Contains(" Nombre: Juan Perez", reporte)
            Assert.Contains("motivo alta: Bateria baja", reporte)
            Assert.Contains("Zona Numero: 1  --- Zona Nombre: PUERTA PRINCIPAL", reporte)
        Finally
            Array.ForEach(IO.Directory.GetFiles(carpeta, "001-0001 - *.txt"), AddressOf IO.File.Delete)
            Environment.CurrentDirectory = anterior
        End Try
    End Sub

    <Fact>
    Public Sub UnEstadoFueraDePTXCSeRechaza()
        AbrirServicios()
        Dim cantidad = Valor("select count(*) from services")
        ' State Z is refused without a message box: the text goes to the MENSAJES label, and no
        ' row is added to services.
        Dim mensajes = NuevoServicio("Z", "Estado mal puesto")
        Assert.Empty(mensajes)
        Assert.Equal("Estado MAL CARGADO T/P ", En(Function() Servicios.MENSAJES.Text))
        Assert.Equal(cantidad, Valor("select count(*) from services"))
        ' The report refuses it too, before writing anything.
        mensajes = MensajesDe(Sub()
                                  ' With Z in the estado box, the report is refused before
                                  ' anything is written, this time with a message box.
                                  Servicios.estado.Text = "Z"
                                  Servicios.imprime.PerformClick()
                              End Sub)
        Assert.Equal({"error estado no valido T/P"}, mensajes)
    End Sub
End Class
