''' <summary>
''' The Consultas menu of frmMain: Novedades, Abonados Entorno, Reportes, Cantidad de señales and
''' Ver Filtros Activos, each opened through its menu item. The class starts from the seed once;
''' rows a test adds are removed at its end. Exports go to the folder a .\ruta.cfg names.
''' </summary>
Public Class ConsultasTests
    Implements IClassFixture(Of Semilla)

    ''' <summary>
    ''' xUnit builds a single shared Semilla for the whole class before its first test, so the
    ''' reseed in this constructor runs once. Each test's Finally block therefore deletes whatever
    ''' rows it inserted, which keeps the seed counts the later tests assert on.
    ''' </summary>
    Public Class Semilla
        Public Sub New()
            Resembrar()
        End Sub
    End Class

    ''' <summary>The program's default form instances (those of the thread that asks: use inside En).</summary>
    Private Shared ReadOnly Property Forms As ZalteTix.My.MyProject.MyForms
        Get
            ' Each read goes back to My.Forms. A form closed in an earlier step is reached again
            ' through its default instance when the next menu click opens it.
            Return ZalteTix.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Writes .\ruta.cfg naming a new empty folder, and returns that folder.</summary>
    Private Shared Function CarpetaDeReportes() As String
        ' The folder has a fixed name. It is deleted and recreated on each call, so the later
        ' GetFiles(...).Single() calls see only files written by the current test.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "zt_consultas")
        If IO.Directory.Exists(carpeta) Then IO.Directory.Delete(carpeta, True)
        IO.Directory.CreateDirectory(carpeta)
        ' ruta.cfg is written in the current directory as the folder path in double quotes with a
        ' trailing slash. For example, a folder C:\Temp\zt_consultas gives the content
        ' "C:\Temp\zt_consultas/" with the quotes. Tests delete the file in Finally.
        IO.File.WriteAllText("ruta.cfg", """" & carpeta & "/""")
        Return carpeta
    End Function

    ''' <summary>
    ''' Turns each grid row into its cell values joined by "|". Convert.ToString turns an empty cell
    ''' into "", which is why the added account shows "||" where the address and locality would be.
    ''' Every row in Rows is included, so a trailing blank row also appears as an entry.
    ''' </summary>
    Private Shared Function Renglones(ByVal grilla As DataGridView) As List(Of String)
        Return grilla.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToList()
    End Function

    ''' <summary>
    ''' Inserts an account in group 001 with no address fields. Callers remove it by group and code
    ''' in Finally. State 2 appears as Suspendido in Abonados Entorno. In Reportes, states 2 and 4
    ''' fall under Suspendidas and En Falla.
    ''' </summary>
    Private Shared Sub CuentaDePaso(ByVal cuenta As String, ByVal estado As Integer, ByVal minorista As String)
        Ejecuta("insert into cuentas (cod_grupo, cod_cuenta, cod_estado, minorista, apellido, nombre, fecha_alta) values ('001', @p0, @p1, @p2, 'Paso', 'Prueba', '2024-01-01')", cuenta, estado, minorista)
    End Sub

    <Fact>
    Public Sub NovedadesGeneraYEnviaUnLibroPorCorreoYElTxt()
        Entrar("admin", "admin")
        Dim carpeta = CarpetaDeReportes()
        Try
            ' The steps run in order. leer fills the report before cmdSend, which otherwise
            ' answers "Debe generar primero el reporte", and gen_archivo writes the TXT last. The
            ' list returned must be empty, so none of these steps produced such a message.
            Dim registros = MensajesDe(Sub()
                                           Forms.frmMain.NovedadesToolStripMenuItem.PerformClick()
                                           ' Fecha and Hora are set before leer so the read covers
                                           ' the seed's recent events. The next test uses the same
                                           ' pair and sees the same rows split by retailer.
                                           Forms.frmNovedades.Fecha.Value = Today.AddDays(-1)
                                           Forms.frmNovedades.Hora.Value = Today
                                           Forms.frmNovedades.leer.PerformClick()
                                           Forms.frmNovedades.cmdSend.PerformClick()
                                           Forms.frmNovedades.gen_archivo.PerformClick()
                                       End Sub)
            Assert.Empty(registros)
            ' There are 6 rows: the five MIN1 rows of 001-0001 plus the one MIN2 row of 002-0002.
            ' The next test finds exactly these when it filters by retailer and when it logs in as
            ' mino.
            Assert.Equal("6", En(Function() Forms.frmNovedades.registros.Text))
            ' One workbook per retailer's address, named after it, holding only its rows.
            Dim norte = IO.Directory.GetFiles(carpeta, "norte@minorista.example - *.xlsx").Single()
            Dim sur = IO.Directory.GetFiles(carpeta, "sur@minorista.example - *.xlsx").Single()
            Assert.StartsWith("Cuenta" & vbTab & "Estado" & vbTab & "Fecha", IO.File.ReadAllLines(norte)(0))
            ' Counts data lines after the header that belong to 001-0001 and carry MIN1 in a
            ' middle column. All five rows for this address must match.
            Assert.Equal(5, IO.File.ReadAllLines(norte).Skip(1).Count(Function(l) l.StartsWith("001-0001" & vbTab) And l.Contains(vbTab & "MIN1" & vbTab)))
            ' Two lines means the header plus the single MIN2 row.
            Assert.Equal(2, IO.File.ReadAllLines(sur).Length)
            Assert.StartsWith("002-0002" & vbTab & "TEST" & vbTab, IO.File.ReadAllLines(sur)(1))
            ' The TXT holds every row of the report, the first one included.
            Dim txt = IO.File.ReadAllLines(IO.Path.Combine(carpeta, "novedades.txt"))
            ' Six lines with no header, one per report row. Fields are comma-separated and the
            ' last field is the retailer's address.
            Assert.Equal(6, txt.Length)
            Assert.Contains(txt, Function(l) l.StartsWith("001-0001,APERTURA,") And l.Contains(",APERTURA USUARIO 1,"))
            Assert.Contains(txt, Function(l) l.StartsWith("002-0002,TEST,") And l.EndsWith(",sur@minorista.example"))
        Finally
            ' Removing ruta.cfg keeps later tests from exporting into this test's folder. Closing
            ' the form lets the next test open it from its menu item.
            IO.File.Delete("ruta.cfg")
            En(Sub() Forms.frmNovedades.Close())
        End Try
    End Sub

    <Fact>
    Public Sub NovedadesSinGenerarRechazaElEnvioYFiltraPorMinorista()
        Entrar("admin", "admin")
        Try
            ' Pressing cmdSend before leer yields exactly this one message and nothing else.
            Assert.Equal({"Debe generar primero el reporte"}, MensajesDe(Sub()
                                                                            Forms.frmMain.NovedadesToolStripMenuItem.PerformClick()
                                                                            Forms.frmNovedades.cmdSend.PerformClick()
                                                                        End Sub))
            ' The retailer filter applies once seleminorista enables it.
            Dim filas = En(Function()
                               Forms.frmNovedades.Fecha.Value = Today.AddDays(-1)
                               Forms.frmNovedades.Hora.Value = Today
                               Forms.frmNovedades.seleminorista.PerformClick()
                               Forms.frmNovedades.cmbMinorista.Text = "MIN2"
                               Forms.frmNovedades.leer.PerformClick()
                               Return Renglones(Forms.frmNovedades.faltadetest)
                           End Function)
            Assert.Single(filas)
            Assert.StartsWith("002-0002|TEST|", filas(0))
            ' The form is closed before Entrar switches user, so the next menu click opens it
            ' under the retailer login.
            En(Sub() Forms.frmNovedades.Close())
            ' A retailer's operator always gets only its own retailer's events.
            Entrar("mino", "mino")
            filas = En(Function()
                           Forms.frmMain.NovedadesToolStripMenuItem.PerformClick()
                           Forms.frmNovedades.Fecha.Value = Today.AddDays(-1)
                           Forms.frmNovedades.Hora.Value = Today
                           Forms.frmNovedades.leer.PerformClick()
                           Return Renglones(Forms.frmNovedades.faltadetest)
                       End Function)
            ' Five rows, the same MIN1 rows that went into the norte workbook in the first test.
            ' No seleminorista click is needed for this user.
            Assert.Equal(5, filas.Count)
            Assert.DoesNotContain(filas, Function(f) Not f.Contains("|MIN1|"))
        Finally
            En(Sub() Forms.frmNovedades.Close())
        End Try
    End Sub

    <Fact>
    Public Sub AbonadosEntornoCuentaPorEstadoYExportaLibroYTxt()
        Entrar("admin", "admin")
        Dim carpeta = CarpetaDeReportes()
        ' 0901 is added with state 2 so the totals include one Suspendido and the grid gets a row
        ' with empty address cells.
        CuentaDePaso("0901", 2, "MIN1")
        Try
            ' A second click on Consultar while the query fills the grid starts no second query.
            Dim f = En(Function()
                           Forms.frmMain.AbonadosEntornoToolStripMenuItem.PerformClick()
                           Dim otro = True
                           AddHandler Forms.frmAbonadosEntorno.fila.TextChanged, Sub()
                                                                                      If otro And Forms.frmAbonadosEntorno.fila.Text = "1" Then otro = False : Forms.frmAbonadosEntorno.Consultar.PerformClick()
                                                                                  End Sub
                           Forms.frmAbonadosEntorno.Consultar.PerformClick()
                           Return Forms.frmAbonadosEntorno
                       End Function)
            ' Order is total, habilitados, suspendidos, de baja, falla, disponible. The total 3 is
            ' the two seed accounts (Habilitado) plus 0901 (Suspendido).
            Assert.Equal({"3", "2", "1", "0", "0", "0"}, En(Function() {f.fila.Text, f.fila_habilitados.Text, f.fila_suspendidos.Text, f.fila_debaja.Text, f.Fila_falla.Text, f.fila_Disponible.Text}))
            ' Dates appear as year:month:day. The added account's address and locality are empty,
            ' and it is listed last.
            Assert.Equal({"001-0001|Habilitado|2020:03:15|Perez|Juan|Av. Pellegrini 1500|Centro|MIN1",
                          "002-0002|Habilitado|2021:08:01|Gomez|Ana|Bv. San Juan 800|Nueva Cordoba|MIN2",
                          "001-0901|Suspendido|2024:01:01|Paso|Prueba|||MIN1"}, En(Function() Renglones(f.Cuentas)))
            ' One click writes both a workbook and a TXT, each named "Cuentas - ..." and placed in
            ' the folder named by ruta.cfg.
            En(Sub() f.Exportar_excel.PerformClick())
            Dim libro = IO.File.ReadAllLines(IO.Directory.GetFiles(carpeta, "Cuentas - *.xlsx").Single())
            Assert.Equal(4, libro.Length)
            Assert.Equal("001-0901" & vbTab & "Suspendido" & vbTab & "2024:01:01" & vbTab & "Paso" & vbTab & "Prueba" & vbTab & vbTab & vbTab & "MIN1", libro(3))
            Dim txt = IO.File.ReadAllText(IO.Directory.GetFiles(carpeta, "Cuentas - *.txt").Single())
            ' The TXT starts with an address. Each account follows as a "Cuenta: ... - Estado:"
            ' line with an indented "Dirección:" line.
            Assert.StartsWith("monitoreo@centro.example", txt)
            Assert.Contains("Cuenta: 002-0002    - Estado:Habilitado", txt)
            Assert.Contains("   Dirección: Bv. San Juan 800", txt)
        Finally
            IO.File.Delete("ruta.cfg")
            Ejecuta("delete from cuentas where cod_grupo = '001' and cod_cuenta = '0901'")
            En(Sub() Forms.frmAbonadosEntorno.Close())
        End Try
    End Sub

    <Fact>
    Public Sub AbonadosEntornoFiltraPorMinoristaYEstado()
        CuentaDePaso("0901", 2, "MIN1")
        Try
            ' An unticked state hides its accounts but still counts them.
            Entrar("admin", "admin")
            Dim f = En(Function()
                           Forms.frmMain.AbonadosEntornoToolStripMenuItem.PerformClick()
                           Forms.frmAbonadosEntorno.cmbFiltro.Text = "MIN1"
                           ' With MIN1 chosen and suspendidos unticked, the total stays 2 (0001
                           ' and 0901) and suspendidos still reads 1. The grid, however, keeps
                           ' only 001-0001.
                           Forms.frmAbonadosEntorno.c_suspendidos.Checked = False
                           Forms.frmAbonadosEntorno.Consultar.PerformClick()
                           Return Forms.frmAbonadosEntorno
                       End Function)
            Assert.Equal({"2", "1", "1"}, En(Function() {f.fila.Text, f.fila_habilitados.Text, f.fila_suspendidos.Text}))
            Assert.Equal({"001-0001"}, En(Function() Renglones(f.Cuentas).Select(Function(r) r.Split("|"c)(0)).ToArray()))
            En(Sub() f.Close())
            ' A retailer's operator sees only its accounts, with no retailer filter to choose.
            Entrar("mino", "mino")
            f = En(Function()
                       Forms.frmMain.AbonadosEntornoToolStripMenuItem.PerformClick()
                       Forms.frmAbonadosEntorno.Consultar.PerformClick()
                       Return Forms.frmAbonadosEntorno
                   End Function)
            ' cmbFiltro is hidden for mino. With the default ticks, both MIN1 accounts are listed,
            ' 0001 before 0901.
            Assert.False(En(Function() f.cmbFiltro.Visible))
            Assert.Equal({"001-0001", "001-0901"}, En(Function() Renglones(f.Cuentas).Select(Function(r) r.Split("|"c)(0)).ToArray()))
        Finally
            Ejecuta("delete from cuentas where cod_grupo = '001' and cod_cuenta = '0901'")
            En(Sub() Forms.frmAbonadosEntorno.Close())
        End Try
    End Sub

    <Fact>
    Public Sub ReportesCuentaLasCuentasDelMinoristaPorEstado()
        Entrar("admin", "admin")
        CuentaDePaso("0901", 2, "MIN1")
        CuentaDePaso("0902", 4, "MIN1")
        Try
            Dim filas = En(Function()
                               Forms.frmMain.ReportesToolStripMenuItem.PerformClick()
                               ' For MIN1 the counts are: 3 accounts, made up of seed 0001
                               ' (Habilitada), 0901 with state 2 (Suspendida) and 0902 with state
                               ' 4 (En Falla).
                               Forms.frmreporte_rapido_minorista.cmbMinorista.Text = "MIN1"
                               Forms.frmreporte_rapido_minorista.Consultar.PerformClick()
                               Return Renglones(Forms.frmreporte_rapido_minorista.Cuentas)
                           End Function)
            ' Minorista, Cuentas, Habilitadas, No Habilitadas, Suspendidas, En Falla, Disponibles
            Assert.Equal({"MIN1|3|1|0|1|1|0"}, filas)
        Finally
            Ejecuta("delete from cuentas where cod_grupo = '001' and cod_cuenta in ('0901', '0902')")
            En(Sub() Forms.frmreporte_rapido_minorista.Close())
        End Try
    End Sub

    <Fact>
    Public Sub ReportesDeTodosDeNingunoYDeUnMinoristaLogueado()
        Entrar("admin", "admin")
        Try
            ' An empty retailer lists every retailer in scope; one without accounts says so.
            Dim filas = En(Function()
                               Forms.frmMain.ReportesToolStripMenuItem.PerformClick()
                               ' An empty retailer gives one row per retailer, MIN1 then MIN2.
                               ' Each counts its single seed account as Habilitada.
                               Forms.frmreporte_rapido_minorista.cmbMinorista.Text = ""
                               Forms.frmreporte_rapido_minorista.Consultar.PerformClick()
                               Return Renglones(Forms.frmreporte_rapido_minorista.Cuentas)
                           End Function)
            Assert.Equal({"MIN1|1|1|0|0|0|0", "MIN2|1|1|0|0|0|0"}, filas)
            Assert.Equal({"No hay registros para mostrar ..."}, MensajesDe(Sub()
                                                                              ' MIN9 has no accounts, so the only message is "No
                                                                              ' hay registros para mostrar ...".
                                                                              Forms.frmreporte_rapido_minorista.cmbMinorista.Text = "MIN9"
                                                                              Forms.frmreporte_rapido_minorista.Consultar.PerformClick()
                                                                          End Sub))
            En(Sub() Forms.frmreporte_rapido_minorista.Close())
            ' A retailer's operator gets its own retailer, fixed.
            Entrar("mino", "mino")
            filas = En(Function()
                           Forms.frmMain.ReportesToolStripMenuItem.PerformClick()
                           Forms.frmreporte_rapido_minorista.Consultar.PerformClick()
                           Return Renglones(Forms.frmreporte_rapido_minorista.Cuentas)
                       End Function)
            ' For mino, cmbMinorista is disabled, yet Consultar still reports MIN1 without a
            ' retailer being chosen.
            Assert.False(En(Function() Forms.frmreporte_rapido_minorista.cmbMinorista.Enabled))
            Assert.Equal({"MIN1|1|1|0|0|0|0"}, filas)
        Finally
            En(Sub() Forms.frmreporte_rapido_minorista.Close())
        End Try
    End Sub

    <Fact>
    Public Sub CantidadDeSenalesListaLasCuentasConMasDeNEventosEn24Horas()
        ' 002-0002 gets six events in the last hour (seven in 24 h with the seed's) and one two
        ' days old; 001-0001 has at most five in the seed.
        For i = 1 To 6
            ' Events are placed i minutes ago for i = 1 to 6, all inside the last hour and so
            ' inside the 24 h window.
            Ejecuta("insert into log_eventos (cod_grupo, cod_cuenta, `datetime`, descripcion) values ('002', '0002', now() - interval @p0 minute, 'PRUEBA EXCESO')", i)
        Next
        ' This event is two days old and falls outside the window. The count therefore stays at 7
        ' (six new plus one from the seed) rather than 8.
        Ejecuta("insert into log_eventos (cod_grupo, cod_cuenta, `datetime`, descripcion) values ('002', '0002', now() - interval 2 day, 'PRUEBA EXCESO')")
        Try
            Entrar("admin", "admin")
            Dim filas = En(Function()
                               Forms.frmMain.CantidadDeSeñalesToolStripMenuItem.PerformClick()
                               ' With a threshold of 5, only accounts with more events than that
                               ' in 24 h are listed. 002-0002 with 7 qualifies; 001-0001 with at
                               ' most five does not. The two rows are that one result plus the
                               ' trailing blank row.
                               Forms.frmVerifica_senales_exceso.cantidad_x_dia.Text = "5"
                               Forms.frmVerifica_senales_exceso.analizar.PerformClick()
                               Return Renglones(Forms.frmVerifica_senales_exceso.tabla)
                           End Function)
            ' HORA-FECHA, CUENTA, Cantidad, ...; the grid ends with a blank row.
            Assert.Equal(2, filas.Count)
            ' Skip(1) passes over HORA-FECHA, so the next two fields are CUENTA and Cantidad.
            Assert.Equal({"002-0002", "7"}, filas(0).Split("|"c).Skip(1).Take(2).ToArray())
            En(Sub() Forms.frmVerifica_senales_exceso.Close())
            ' A retailer's operator sees only its own accounts.
            Entrar("mino", "mino")
            filas = En(Function()
                           Forms.frmMain.CantidadDeSeñalesToolStripMenuItem.PerformClick()
                           ' A threshold of 0 lists every account of the retailer with any event
                           ' in 24 h. Take(Count - 1) drops the blank last row. 002-0002 is absent
                           ' because it belongs to MIN2.
                           Forms.frmVerifica_senales_exceso.cantidad_x_dia.Text = "0"
                           Forms.frmVerifica_senales_exceso.analizar.PerformClick()
                           Return Renglones(Forms.frmVerifica_senales_exceso.tabla)
                       End Function)
            Assert.Equal({"001-0001"}, filas.Take(filas.Count - 1).Select(Function(r) r.Split("|"c)(1)).ToArray())
        Finally
            ' Matching on the description removes all seven inserted events, including the one two
            ' days old.
            Ejecuta("delete from log_eventos where descripcion = 'PRUEBA EXCESO'")
            En(Sub() Forms.frmVerifica_senales_exceso.Close())
        End Try
    End Sub

    <Fact>
    Public Sub VerFiltrosActivosListaLosFiltrosCargadosConSuSenal()
        Entrar("admin", "admin")
        Try
            ' A filter loaded through frmFiltros for the account in the account form.
            En(Sub()
                   ' The account form is given group 002 and code 0002 before frmFiltros loads the
                   ' filter. The 30 in txtFcantidad shows up as the Cant column.
                   Forms.frmMain.AdminCuentasToolStripMenuItem.PerformClick()
                   Forms.frmAltadeCuentas.cmbGrupo.Text = "002"
                   Forms.frmAltadeCuentas.txtCodCuenta.Text = "0002"
                   Forms.frmFiltros.Show()
                   Forms.frmFiltros.txtCuenta.Text = "002-0002"
                   Forms.frmFiltros.txtFcantidad.Text = "30"
                   Forms.frmFiltros.btnfcargar.PerformClick()
                   Forms.frmFiltros.Close()
               End Sub)
            Dim filas = En(Function()
                               Forms.frmMain.VerFiltrosActivosToolStripMenuItem.PerformClick()
                               Return Renglones(Forms.frmFiltrosVer.tablaFiltros)
                           End Function)
            ' Creado, cuenta, Cant, Señal, Parametro, Cargado por, Minorista
            Assert.Contains(filas, Function(f) f.EndsWith("|001-0001|120|E130|002|Oscar Operador|MIN1"))
            ' The filter loaded here shows "?" for Señal and Parametro. It is listed under the
            ' admin user's name with retailer MIN2.
            Assert.Contains(filas, Function(f) f.EndsWith("|002-0002|30|?|?|Administrador Central|MIN2"))
            En(Sub() Forms.frmFiltrosVer.Close())
            ' A retailer's operator sees only its retailer's filters.
            Entrar("mino", "mino")
            filas = En(Function()
                           Forms.frmMain.VerFiltrosActivosToolStripMenuItem.PerformClick()
                           Return Renglones(Forms.frmFiltrosVer.tablaFiltros)
                       End Function)
            ' Every row ends with MIN1, so the MIN2 filter added above is hidden from this user.
            Assert.DoesNotContain(filas, Function(f) Not f.EndsWith("|MIN1"))
        Finally
            ' Both tables are cleared for 002-0002: the n_filtros row and the log_drivers row with
            ' code E861. This returns the other tests to the seed rows.
            Ejecuta("delete from n_filtros where cod_grupo = '002' and cod_cuenta = '0002'")
            Ejecuta("delete from log_drivers where codigo = 'E861' and cod_grupo = '002' and cod_cuenta = '0002'")
            ' Both forms are closed here, frmFiltrosVer (left open by the mino step) and the
            ' account form opened at the start.
            En(Sub()
                   Forms.frmFiltrosVer.Close()
                   Forms.frmAltadeCuentas.Close()
               End Sub)
        End Try
    End Sub
End Class
