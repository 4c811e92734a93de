Imports ZalteTix.My

''' <summary>
''' The account form's notes (frmNota), history of a day and filters (frmFiltros), on the seeded
''' account 001-0001.
''' </summary>
Public Class NotasHistoricoFiltrosTests

    ''' <summary>
    ''' The test adds, edits and deletes notes and creates a trigger on notas, so the whole body
    ''' sits in Try with Resembrar in Finally; an assertion that fails midway still reaches it.
    ''' </summary>
    <Fact>
    Public Sub UnaNotaTemporalSeAgregaSeEditaYSeBorran()
        Dim f = AbrirCuenta("001", "0001")
        Try
            En(Sub()
                   f.btnNuevaNota.PerformClick()
                   Dim n = MyProject.Forms.frmNota
                   Assert.Equal("001-0001", n.txtCuenta.Text)
                   n.txtTitulo.Text = "Obra"
                   n.txtCuerpo.Text = "Hay obreros en el patio."
                   n.dtpDesde.Value = Today
                   ' Date and hour come from separate pickers. The stored desde is the date of
                   ' dtpDesde with the time of Hdesde, which gives Today plus 8 hours.
                   n.Hdesde.Value = Today.AddHours(8)
                   n.dtpHasta.Value = Today.AddDays(2)
                   ' hhasta holds Today at 18:00 while dtpHasta is two days later, and the stored
                   ' hasta is Today plus 2 days at 18:00, so only the time part of hhasta counts.
                   n.hhasta.Value = Today.AddHours(18)
                   n.btnEnviar.PerformClick()
               End Sub)
            ' temporal+0 forces a numeric value, so the check can compare the flag with the text
            ' "1".
            Dim nota = Consulta("select cod_nota, nota, desde, hasta, temporal+0 as temporal, operador from notas where cod_grupo = '001' and cod_cuenta = '0001' and titulo = 'Obra'")
            Assert.Equal(1, nota.Rows.Count)
            Assert.Equal(Today.AddHours(8), CDate(nota.Rows(0)("desde")))
            Assert.Equal(Today.AddDays(2).AddHours(18), CDate(nota.Rows(0)("hasta")))
            Assert.Equal("1", nota.Rows(0)("temporal").ToString)
            Assert.Equal("Administrador, Central", nota.Rows(0)("operador").ToString)
            Dim cod = nota.Rows(0)("cod_nota").ToString
            ' Column 2 of tablanotas holds the title and column 0 holds cod_nota, which the steps
            ' below use to find the row.
            Assert.Contains("Obra", En(Function() Columna(f.tablanotas, 2)))
            ' The pointer over the note's title shows its whole text.
            Assert.Equal("Hay obreros en el patio.", En(Function()
                                                            ' The row is found by its cod_nota rather than by a
                                                            ' fixed index, because the account's other notes
                                                            ' share the grid.
                                                            Dim fila = Columna(f.tablanotas, 0).IndexOf(cod)
                                                            Dim r = f.tablanotas.GetCellDisplayRectangle(2, fila, False)
                                                            ' The tooltip comes from the grid's own mouse-move
                                                            ' handling, so the move is raised through Disparar.
                                                            ' The point is two pixels inside the title cell's
                                                            ' display rectangle, clear of the cell's edge.
                                                            Disparar(f.tablanotas, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, r.X + 2, r.Y + 2, 0))
                                                            Return f.tablanotas.Item(2, fila).ToolTipText
                                                        End Function))

            ' Edit: pick the note, change its title.
            En(Sub()
                   ' Edit acts on the selected row, so the note's row is clicked first.
                   ' btnEditaNota then opens frmNota filled with that note, as the body check
                   ' shows.
                   ClicFila(f.tablanotas, Columna(f.tablanotas, 0).IndexOf(cod))
                   f.btnEditaNota.PerformClick()
                   Dim n = MyProject.Forms.frmNota
                   Assert.Equal("Hay obreros en el patio.", n.txtCuerpo.Text)
                   n.txtTitulo.Text = "Obra en el patio"
                   n.btnEnviar.PerformClick()
               End Sub)
            Assert.Equal("Obra en el patio", Valor("select titulo from notas where cod_nota = @p0", cod))
            ' Changing only the title leaves the dates as they were saved, so desde still reads
            ' Today at 08:00.
            Assert.Equal(Today.AddHours(8), CDate(Valor("select desde from notas where cod_nota = @p0", cod)))
            ' The edit updates the existing row: the account still holds three notes, where a
            ' second insert would have made four.
            Assert.Equal("3", Valor("select count(*) from notas where cod_grupo = '001' and cod_cuenta = '0001'"))

            ' Delete the temporary notes: the permanent one stays.
            Programa.Respuesta = DialogResult.Yes
            ' Respuesta is set to Yes before the click so the confirmation asked by btnBorraNota
            ' is answered Yes. It goes back to OK right after, so later prompts are not confirmed
            ' by mistake.
            En(Sub() f.btnBorraNota.PerformClick())
            Programa.Respuesta = DialogResult.OK
            ' group_concat over the account's notes yields only "Llaves": both temporary notes are
            ' gone and the permanent one stays.
            Assert.Equal("Llaves", Valor("select group_concat(titulo) from notas where cod_grupo = '001' and cod_cuenta = '0001'"))
            Assert.Equal(New List(Of String) From {"Llaves"}, En(Function() Columna(f.tablanotas, 2)))

            ' A note the database refuses is told and stays in its form.
            Ejecuta("create trigger rechaza_nota before insert on notas for each row signal sqlstate '45000'")
            ' With the trigger in place every insert into notas fails with SQLSTATE 45000, so the
            ' save shows exactly this one message.
            Assert.Equal(New List(Of String) From {"Error al grabar la nota."}, MensajesDe(Sub()
                                                                                              f.btnNuevaNota.PerformClick()
                                                                                              MyProject.Forms.frmNota.txtTitulo.Text = "Obra"
                                                                                              MyProject.Forms.frmNota.btnEnviar.PerformClick()
                                                                                          End Sub))
            ' The form must still be open and still hold the typed title, so a refused save keeps
            ' the user's input. The If returns an empty string if the form is no longer visible.
            Assert.Equal("Obra", En(Function() If(MyProject.Forms.frmNota.Visible, MyProject.Forms.frmNota.txtTitulo.Text, "")))
            ' The refused save left the form open, so it is closed here.
            En(Sub() MyProject.Forms.frmNota.Close())
        Finally
            ' Respuesta is reset again here in case an assertion fails between setting Yes and
            ' resetting it.
            Programa.Respuesta = DialogResult.OK
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub ElHistoricoMuestraLosEventosDelDiaYSusComentarios()
        Dim f = AbrirCuenta("001", "0001")
        ' Yesterday is the day with three seeded events for 001-0001. Setting the picker reloads
        ' the history grid, whose column 3 holds the event text.
        En(Sub() f.DTPicker.Value = Today.AddDays(-1))
        Assert.Equal(New List(Of String) From {"APERTURA USUARIO 1", "CIERRE USUARIO 1", "ALARMA DE ROBO LIVING"}, En(Function() Columna(f.historico, 3)))
        ' Loading an account shows its own history of the chosen day.
        AbrirCuenta("002", "0002")
        ' 002-0002 has no events on that day, so the grid empties instead of keeping the rows of
        ' 001-0001. The picker keeps yesterday's date across account loads.
        Assert.Equal(0, En(Function() f.historico.RowCount))
        AbrirCuenta("001", "0001")
        Assert.Equal(3, En(Function() f.historico.RowCount))

        ' Clicking the alarm shows its comment; clicking the comment shows its whole text.
        En(Sub()
               ' Row 2 is the alarm, the day's third event. Clicking it fills the comment grid
               ' with its seeded comment, and clicking that comment fills txtComentarioHistorico.
               ClicFila(f.historico, 2)
               ClicFila(f.tablaComentariosHistorico, 0)
           End Sub)
        Assert.Equal(New List(Of String) From {"Oscar, Operador"}, En(Function() Columna(f.tablaComentariosHistorico, 1)))
        Assert.Equal("Se llamo al titular: falsa alarma del perro.", En(Function() f.txtComentarioHistorico.Text))

        ' Siguiente moves the picker one day forward, to today, which holds two other events. The
        ' comment grid is emptied on the change of day.
        En(Sub() f.btnHistoricoSiguiente.PerformClick())
        Assert.Equal(New List(Of String) From {"TEST PERIODICO", "CORTE DE ENERGIA"}, En(Function() Columna(f.historico, 3)))
        Assert.Equal(0, En(Function() f.tablaComentariosHistorico.RowCount))

        En(Sub()
               ' Two steps back from today land on two days ago, a day with no events, so the grid
               ' is empty.
               f.btnHistoricoAnterior.PerformClick()
               f.btnHistoricoAnterior.PerformClick()
           End Sub)
        Assert.Equal(Today.AddDays(-2), En(Function() f.DTPicker.Value.Date))
        Assert.Equal(0, En(Function() f.historico.RowCount))
    End Sub

    <Fact>
    Public Sub UnFiltroSeCargaSeListaYSeBorra()
        Dim f = AbrirCuenta("001", "0001")
        Try
            ' The function returns the frmFiltros instance, so the later steps act on the same
            ' form that did the first load.
            Dim filtros = En(Function()
                                 f.Button2.PerformClick()
                                 Dim ff = MyProject.Forms.frmFiltros
                                 Assert.Equal("001-0001", ff.txtCuenta.Text)
                                 ff.txtFcantidad.Text = "45"
                                 ff.btnfcargar.PerformClick()
                                 Return ff
                             End Function)
            Dim operador = Valor("select cod_operador from n_operadores where username = 'admin'")
            Assert.Equal("1", Valor("select count(*) from n_filtros where cod_grupo = '001' and cod_cuenta = '0001' and cantidad = 45 and codigo = '?' " &
                                    "and parametro = '?' and desc_codigo = 'TODAS' and desc_parametro = 'TODOS' and operador = @p0", operador))
            ' Each load also writes a log_drivers line with code E861, whose parametro holds the
            ' operator code and whose text gives the minutes.
            Assert.Equal("1", Valor("select count(*) from log_drivers where cod_grupo = '001' and cod_cuenta = '0001' and codigo = 'E861' " &
                                    "and parametro = @p0 and texto = 'Filtrado 45 minutos'", operador))
            ' Saves the database refuses, while that filter and log line stand, are offered again.
            Ejecuta("create trigger rechaza_filtro before insert on n_filtros for each row signal sqlstate '45000'")
            ' With both triggers in place, both inserts fail. The two messages arrive in this
            ' order, the log line's first, and each asks whether to try again.
            Ejecuta("create trigger rechaza_log before insert on log_drivers for each row signal sqlstate '45000'")
            Assert.Equal(New List(Of String) From {"Error al grabar en Log_Drivers, ¿ Intenta nuevamente ?", "Error al grabar el Filtro, ¿ Intenta nuevamente ?"},
                         MensajesDe(Sub() filtros.btnfcargar.PerformClick()))
            ' The triggers are dropped before the timer checks, so the later delete and load run
            ' against a database that accepts them.
            Ejecuta("drop trigger rechaza_filtro")
            Ejecuta("drop trigger rechaza_log")

            ' The timer lists the account's filters 5 s after the load.
            Threading.Thread.Sleep(6500)
            ' The 6.5 s sleep leaves a margin over the 5 s timer. Column 2 shows code|description
            ' and column 3 parameter|description, with the new wildcard filter listed before the
            ' seeded E130.
            Dim senales = En(Function() Columna(filtros.tablaFiltros, 2))
            Assert.Equal(New List(Of String) From {"?|TODAS", "E130|ALARMA DE ROBO"}, senales)
            Assert.Equal(New List(Of String) From {"?|TODOS", "002|ZONA 2"}, En(Function() Columna(filtros.tablaFiltros, 3)))

            ' Mark the new filter and delete it.
            En(Sub()
                   ' Row 0 is the new wildcard filter. Deleting it leaves only the seeded E130,
                   ' and the grid shows that after the next timer tick.
                   ClicFila(filtros.tablaFiltros, 0)
                   filtros.btnEliminarFiltro.PerformClick()
               End Sub)
            Assert.Equal("E130", Valor("select group_concat(codigo) from n_filtros where cod_grupo = '001' and cod_cuenta = '0001'"))
            Threading.Thread.Sleep(6500)
            Assert.Equal(New List(Of String) From {"E130|ALARMA DE ROBO"}, En(Function() Columna(filtros.tablaFiltros, 2)))

            ' A quantity with a decimal comma is stored as its number.
            En(Sub()
                   ' "2,5" with a decimal comma is accepted and saved as a new wildcard filter, so
                   ' the count of '?' rows goes from 0 after the delete to 1.
                   filtros.txtFcantidad.Text = "2,5"
                   filtros.btnfcargar.PerformClick()
               End Sub)
            Assert.Equal("1", Valor("select count(*) from n_filtros where cod_grupo = '001' and cod_cuenta = '0001' and codigo = '?'"))
        Finally
            ' The form is closed and the data reseeded even on failure, since this test leaves a
            ' filter form open and changes n_filtros and log_drivers.
            En(Sub() MyProject.Forms.frmFiltros.Close())
            Resembrar()
        End Try
    End Sub

    <Fact>
    Public Sub LosErroresDelUsuarioSeRechazanConSuMensaje()
        Dim f = AbrirCuenta("001", "0001")
        ' The counts are taken before and compared at the end: none of the refused inputs may add
        ' a row to notas or n_filtros.
        Dim notas = Valor("select count(*) from notas")
        Dim filtros = Valor("select count(*) from n_filtros")

        ' A note whose Hasta is before its Desde.
        Dim mensajes = MensajesDe(Sub()
                                      f.btnNuevaNota.PerformClick()
                                      Dim n = MyProject.Forms.frmNota
                                      n.txtTitulo.Text = "Al reves"
                                      ' Desde tomorrow with Hasta today is a reversed range. The
                                      ' form shows its one message, and the test closes the form
                                      ' itself because nothing is saved.
                                      n.dtpDesde.Value = Today.AddDays(1)
                                      n.dtpHasta.Value = Today
                                      n.btnEnviar.PerformClick()
                                      n.Close()
                                  End Sub)
        Assert.Equal(New List(Of String) From {"Ud. indicó una fecha/hora -Hasta- MAYOR que -Desde-"}, mensajes)

        ' Filter quantities: not a number, zero, over 180.
        Dim ff = En(Function()
                        f.Button2.PerformClick()
                        Return MyProject.Forms.frmFiltros
                    End Function)
        ' Each call sets the quantity, clicks load and returns the messages shown, so each case is
        ' checked on its own.
        Dim probar = Function(cantidad As String) MensajesDe(Sub()
                                                                 ff.txtFcantidad.Text = cantidad
                                                                 ff.btnfcargar.PerformClick()
                                                             End Sub)
        Try
            Assert.Equal(New List(Of String) From {"Ingrese un cantidad correcta"}, probar("diez"))
            ' "0" is numeric but not above zero, so it gets the range message rather than the
            ' not-a-number one.
            Assert.Equal(New List(Of String) From {"La cantidad del periodo debe ser numérica," & vbCrLf & "( mayor a cero y menor a 180) "}, probar("0"))
            ' "181" passes the numeric and zero checks but is over the 180 limit, and yields these
            ' two messages in this order.
            Assert.Equal(New List(Of String) From {"La cantidad no puede ser superiora 180 minutos", "Cantidad muy grande"}, probar("181"))
        Finally
            En(Sub() ff.Close())
        End Try
        Assert.Equal(notas, Valor("select count(*) from notas"))
        Assert.Equal(filtros, Valor("select count(*) from n_filtros"))
    End Sub

    <Fact>
    Public Sub CancelarNoDejaElHistoricoDeLaCuentaAnterior()
        Dim f = AbrirCuenta("001", "0001")
        En(Sub()
               f.DTPicker.Value = Today.AddDays(-1)
               ClicFila(f.historico, 2)
               ClicFila(f.tablaComentariosHistorico, 0)
               ' Cancelar is clicked after a history row and its comment are picked. It must clear
               ' the history grid, the comment grid and the comment text, so nothing of the
               ' account stays on screen.
               f.btnCancelar.PerformClick()
           End Sub)
        Assert.Equal({"0", "0", ""}, En(Function() {f.historico.RowCount.ToString, f.tablaComentariosHistorico.RowCount.ToString, f.txtComentarioHistorico.Text}))
    End Sub

End Class
