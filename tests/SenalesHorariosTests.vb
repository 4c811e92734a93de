''' <summary>
''' The account form's SEÑALES and HORARIOS PERMITIDOS tabs on the seeded account 001-0001: what the
''' editors put into Grilla_senales / tablaHP is what Grabar writes and a reload shows.
''' </summary>
Public Class SenalesHorariosTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so reseeding here means every test
    ''' starts from the seeded data. Dispose reseeds again, so the next test class does not see the
    ''' rows a test saved.
    ''' </summary>
    Public Sub New()
        Resembrar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Resembrar()
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose cell in columna reads valor and, when columna2 is 0
    ''' or more, whose cell in columna2 reads valor2. It returns -1 when no row matches. "" &amp;
    ''' Value turns an empty cell into "", so a row can be matched on an empty text.
    ''' </summary>
    Private Shared Function Fila(ByVal grilla As DataGridView, ByVal columna As Integer, ByVal valor As String, Optional ByVal columna2 As Integer = -1, Optional ByVal valor2 As String = "") As Integer
        For i As Integer = 0 To grilla.RowCount - 1
            If "" & grilla.Item(columna, i).Value = valor AndAlso (columna2 < 0 OrElse "" & grilla.Item(columna2, i).Value = valor2) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Clicks the signal's row: its cells go to the edit boxes.</summary>
    Private Shared Sub ElegirSenal(ByVal codigo As String, ByVal parametro As String)
        ' Column 4 holds the signal code and column 5 its parameter, so Fila(grid, 4, "E130", 5,
        ' "002") picks the E130/002 row. If that row is missing, the -1 reaches ClicFila and the
        ' selection fails, which makes the test fail.
        ClicFila(Cuentas().Grilla_senales, Fila(Cuentas().Grilla_senales, 4, codigo, 5, parametro), 4)
    End Sub

    ''' <summary>
    ''' Convert.ToString gives "" for an empty cell, so the array always has one entry per column.
    ''' </summary>
    Private Shared Function Celdas(ByVal grilla As DataGridView, ByVal i As Integer) As String()
        Return Enumerable.Range(0, grilla.ColumnCount).Select(Function(c) Convert.ToString(grilla.Item(c, i).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Fills the probe boxes and presses Probar Señal. The result is the text of the encontrado
    ''' label, followed by the first row of Grilla_prueba_senal when that grid has a row.
    ''' </summary>
    Private Shared Function Prueba(ByVal codigo As String, ByVal parametro As String) As String()
        Dim f = Cuentas()
        f.txt_sen_pruebacod.Text = codigo
        f.txt_sen_probparametro.Text = parametro
        f.btn_probar_senal.PerformClick()
        ' With no result row, only the label's text comes back, e.g. {"Señal no encontrada"}.
        If f.Grilla_prueba_senal.RowCount = 0 Then Return New String() {f.encontrado.Text}
        Return {f.encontrado.Text}.Concat(Celdas(f.Grilla_prueba_senal, 0)).ToArray()
    End Function

    <Fact>
    Public Sub UnaSenalPersonalizadaSeEditaSeDeshabilitaSeBorraYSeGraba()
        ' Written straight to the database before the account opens, so the form loads E602/000 as
        ' one of the account's signals.
        Ejecuta("insert into n_m_personalizada (cod_grupo, cod_cuenta, codigo, parametro, UZ, accionar, email, sms, cod_accion, r_cod_accion, " &
                "descripcion, R_codigo, R_parametro, TRestaura) values ('001', '0001', 'E602', '000', 'N', 0, 0, 0, 3, 0, 'TEST', '', '', 0)")
        Dim f = AbrirCuenta("001", "0001")
        En(Sub()
               f.sstab2.SelectedTab = f.TabPage4
               ElegirSenal("E602", "000")
               ' Disabling E602 and then pressing Borrar señales deshabilitadas removes it, as the
               ' count at 161 checks.
               f.btn_borra_senal.PerformClick()
               f.btn_borra_definitiva_senales.PerformClick()
               ' E401/002 is only disabled: it is still counted at 162, and the single row left at
               ' 168 shows that Grabar drops it.
               ElegirSenal("E401", "002")
               f.btn_borra_senal.PerformClick()
               ' No Agregar/Grabar Señal press follows these edits, yet the row saved at 169
               ' carries every one of them.
               ElegirSenal("E130", "002")
               f.txt_sen_codrest.Text = "R131"
               f.txt_sen_parrest.Text = "012"
               f.txt_sen_trestablec.Text = "7"
               f.chkaccionar.Checked = False
               f.chkemail.Checked = False
               f.chksms_senales.Checked = True
               f.senales_acciones.Text = "AVISAR POLICIA"
               f.rest_senales_acciones.Text = "ENVIAR MOVIL"
               f.txt_sen_descripcion.Text = "ROBO LIVING EDITADA"
           End Sub)
        ' "Borrar señales deshabilitadas" deletes at once; the rest waits for Grabar.
        Assert.Equal("0", Valor("select count(*) from n_m_personalizada where codigo = 'E602'"))
        Assert.Equal("2", Valor("select count(*) from n_m_personalizada where cod_grupo = '001' and cod_cuenta = '0001'"))

        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

        ' Adding +0 makes MySQL return the BIT columns as numbers, so they compare as "0" and "1".
        Dim t = Consulta("select codigo, parametro, accionar+0, email+0, sms+0, cod_accion, r_cod_accion, descripcion, R_codigo, R_parametro, TRestaura, UZ " &
                         "from n_m_personalizada where cod_grupo = '001' and cod_cuenta = '0001'")
        Assert.Equal(1, t.Rows.Count)
        ' Traced from the edits: accionar off gives 0, email off gives 0, sms on gives 1. AVISAR
        ' POLICIA is stored as cod_accion 4 and ENVIAR MOVIL as r_cod_accion 2. The inserted UZ
        ' 'N' is not involved here; the saved row has "Z".
        Assert.Equal({"E130", "002", "0", "0", "1", "4", "2", "ROBO LIVING EDITADA", "R131", "012", "7", "Z"},
                     t.Rows(0).ItemArray.Select(Function(v) v.ToString).ToArray())
        ' Reopening the account reloads the grid from the database. Skip(1) leaves out column 0,
        ' which is not checked.
        AbrirCuenta("001", "0001")
        Dim filas = En(Function()
                           Dim g = Cuentas().Grilla_senales
                           Return Enumerable.Range(0, g.RowCount).Select(Function(i) String.Join("|", Celdas(g, i).Skip(1))).ToList()
                       End Function)
        ' Grid order: accionar, email, sms, code, parameter, restore code and parameter, restore
        ' time, description, then the action names (not their stored codes), and UZ.
        Assert.Equal({"0|0|1|E130|002|R131|012|7|ROBO LIVING EDITADA|AVISAR POLICIA|ENVIAR MOVIL|Z"}, filas)
    End Sub

    <Fact>
    Public Sub ProbarSenalMuestraComoLaTrataLaCuenta()
        Dim f = AbrirCuenta("001", "0001")
        ' The probes cover the account's personalized signal, the template's signal and a standard
        ' signal. The last probe runs after disabling without Grabar, so it reflects the form's
        ' unsaved rows.
        Dim r = En(Function()
                       f.sstab2.SelectedTab = f.TabPage4
                       Dim l As New List(Of String())
                       l.Add(Prueba("E130", "002"))      'personalizada, zona 2
                       l.Add(Prueba("E401", "001"))      'plantilla residencial, usuario 1
                       l.Add(Prueba("E602", "000"))      'estandar
                       ElegirSenal("E130", "002")
                       f.btn_borra_senal.PerformClick()
                       l.Add(Prueba("E130", "002"))      'deshabilitada: ya no cuenta
                       Return l
                   End Function)
        ' After the label come the source, code, parameter, description, action, the zone or user
        ' text, the restore code with its parameter, and the restore action.
        Assert.Equal({"Encontrada: Personalizada de la cuenta", "Personalizada de la cuenta", "E130", "002", "ROBO LIVING", "LLAMAR CONTACTOS", "Zona 2 LIVING", "R130 002", "SOLO REGISTRAR"}, r(0))
        Assert.Equal({"Encontrada: Plantilla PLANTILLA RESIDENCIAL", "Plantilla PLANTILLA RESIDENCIAL", "E401", "001", "APERTURA", "SOLO REGISTRAR", "Usuario 1 Juan Perez", "R401 001", "SOLO REGISTRAR"}, r(1))
        Assert.Equal({"Encontrada: Estándar", "Estándar", "E602", "000", "TEST PERIODICO", "SOLO REGISTRAR", "", "", ""}, r(2))
        Assert.Equal({"Señal no encontrada"}, r(3))
    End Sub

    <Fact>
    Public Sub HorariosPermitidosSeAgreganDeshabilitanBorranYSeGraban()
        Dim f = AbrirCuenta("001", "0001")
        En(Sub()
               f.sstab2.SelectedTab = f.TabPage6
               f.cmbDiaHP.Text = "Sa,Do"
               ' Today.AddHours(9) sets the start to 09:00; only the time of day is used.
               f.dtdesdeHP.Value = Today.AddHours(9)
               f.horas_text.Text = "3"
               ' Button13 adds one hour: 3 becomes 4, so the end is 09:00 + 4h = 13:00, and 4 is
               ' the stored value for Sa and Do at 226.
               f.Button13.PerformClick()
               f.txtToleranciaHP.Text = "20"
               Assert.Equal("13:00", f.hasta_text.Text)
               f.btnAgregarHorarioHP.PerformClick()
               ' a day that has hours shows them, and Guardar Horario replaces them
               f.cmbDiaHP.Text = "Lu"
               Assert.Equal("20:00", f.dtdesdeHP.Value.ToString("HH:mm"))
               Assert.Equal("30", f.txtToleranciaHP.Text)
               ' Button14 takes one hour off Lu's loaded 12. That gives 11 hours, and 20:00 + 11h
               ' ends past midnight at 07:00.
               f.Button14.PerformClick()
               Assert.Equal("07:00", f.hasta_text.Text)
               f.btnAgregarHorarioHP.PerformClick()
               f.tablaHP.ClearSelection()
               ' Column 1 holds the day. Only this cell is selected, and that selection is what
               ' btnDelHorarioHP acts on.
               f.tablaHP.Item(2, Fila(f.tablaHP, 1, "Ma")).Selected = True
               f.btnDelHorarioHP.PerformClick()
               f.btn_borra_definitiva_dias.PerformClick()      'Ma and the seed's disabled Vi
           End Sub)
        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))

        ' Ordering by nro_dia (Lu=1 to Do=7) fixes the order of the expected array.
        Dim t = Consulta("select dia, nro_dia, desde, horas, hasta, tolerancia, chk_hab+0 from horarios_estado where cod_grupo = '001' and cod_cuenta = '0001' order by nro_dia")
        Dim esperado = {"Lu|1|20:00|11|07:00|30|1", "Mi|3|20:00|12|08:00|30|1", "Ju|4|20:00|12|08:00|30|1", "Sa|6|09:00|4|13:00|20|1", "Do|7|09:00|4|13:00|20|1"}
        ' The hours column comes back as a decimal. "0.##" turns 4.00 into "4" and keeps any real
        ' fraction.
        Assert.Equal(esperado, t.Rows.Cast(Of DataRow).Select(Function(d) String.Join("|", d(0), d(1), d(2), CDec(d(3)).ToString("0.##"), d(4), d(5), d(6))).ToArray())
        AbrirCuenta("001", "0001")
        Dim filas = En(Function()
                           Dim g = Cuentas().tablaHP
                           ' Val only reads "." as a decimal point, so a comma in the grid's hours
                           ' text is replaced first. Column 0's back colour is "Green" for each
                           ' enabled day.
                           Return Enumerable.Range(0, g.RowCount).Select(Function(i) String.Join("|", g.Item(1, i).Value, g.Item(2, i).Value, Val(("" & g.Item(3, i).Value).Replace(",", ".")),
                                                                                          g.Item(4, i).Value, g.Item(5, i).Value, g.Item(0, i).Style.BackColor.Name)).ToArray()
                       End Function)
        Assert.Equal({"Lu|20:00|11|07:00|30|Green", "Mi|20:00|12|08:00|30|Green", "Ju|20:00|12|08:00|30|Green", "Sa|09:00|4|13:00|20|Green", "Do|09:00|4|13:00|20|Green"}, filas)
    End Sub

    <Fact>
    Public Sub LosErroresDeCargaSeRechazanConSuMensaje()
        Const HORAS = "Las horas permitidas deben ser más de 0 y hasta 24"
        Dim f = AbrirCuenta("001", "0001")
        En(Sub() f.sstab2.SelectedTab = f.TabPage6)
        ' hours out of range: typed, or with "+" past 24
        Assert.Equal({HORAS}, MensajesDe(Sub()
                                              ' Leaving the box with 30 shows the hours message
                                              ' and puts "0" back, as 247 checks.
                                              f.horas_text.Text = "30"
                                              Disparar(f.horas_text, "OnLostFocus")
                                          End Sub))
        Assert.Equal("0", En(Function() f.horas_text.Text))
        ' Button13 stops at 24, the upper end of the allowed range, so 24 stays 24.
        Assert.Equal("24", En(Function()
                                  f.horas_text.Text = "24"
                                  f.Button13.PerformClick()
                                  Return f.horas_text.Text
                              End Function))
        ' Guardar Horario without hours or without a day adds nothing
        Dim filas = En(Function() f.tablaHP.RowCount)
        Assert.Equal({HORAS}, MensajesDe(Sub()
                                              f.cmbDiaHP.Text = "Do"
                                              f.horas_text.Text = "0"
                                              f.btnAgregarHorarioHP.PerformClick()
                                          End Sub))
        Assert.Equal({"Elija el día"}, MensajesDe(Sub()
                                                        f.horas_text.Text = "8"
                                                        f.cmbDiaHP.Text = ""
                                                        f.btnAgregarHorarioHP.PerformClick()
                                                    End Sub))
        Assert.Equal(filas, En(Function() f.tablaHP.RowCount))
        ' Agregar / Grabar Señal and Probar Señal need a code
        Dim senales = En(Function() f.Grilla_senales.RowCount)
        Assert.Equal({"Ingrese el código de la señal"}, MensajesDe(Sub()
                                                                        f.sstab2.SelectedTab = f.TabPage4
                                                                        ' btnNuevo empties the edit boxes, so Agregar/Grabar
                                                                        ' Señal meets an empty code.
                                                                        f.btnNuevo.PerformClick()
                                                                        f.btnAddFila.PerformClick()
                                                                    End Sub))
        Assert.Equal(senales, En(Function() f.Grilla_senales.RowCount))
        Assert.Equal({"Ingrese el código de la señal a probar"}, MensajesDe(Sub()
                                                                                 f.sstab2.SelectedTab = f.TabPage4
                                                                                 f.txt_sen_pruebacod.Text = ""
                                                                                 f.btn_probar_senal.PerformClick()
                                                                             End Sub))
    End Sub

    <Fact>
    Public Sub AgregarGrabarSenalLlevaCadaCuadroALaFila()
        Dim f = AbrirCuenta("001", "0001")
        En(Sub()
               f.sstab2.SelectedTab = f.TabPage4
               ' Choosing the row loads its values into the boxes. Agregar/Grabar Señal then
               ' writes the changed restore time and email back to E401/002, and 292 reads them
               ' after Grabar.
               ElegirSenal("E401", "002")
               f.txt_sen_trestablec.Text = "7"
               f.chkemail.Checked = True
               f.btnAddFila.PerformClick()
           End Sub)
        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))
        Assert.Equal("7|1", Valor("select concat(TRestaura, '|', email+0) from n_m_personalizada where cod_cuenta = '0001' and codigo = 'E401'"))
    End Sub

    <Fact>
    Public Sub UnaSenalNuevaSeAgregaYSeGraba()
        ' Tab index 4 is passed to AbrirCuenta instead of selecting the tab inside En.
        Dim f = AbrirCuenta("001", "0001", 4)
        Dim soloLectura = En(Function()
                                 f.btnNuevo.PerformClick()
                                 f.txt_sen_codigo.Text = "E150"
                                 f.txt_sen_parametro.Text = "003"
                                 f.txt_sen_codrest.Text = "R150"
                                 f.txt_sen_parrest.Text = "003"
                                 f.txt_sen_trestablec.Text = "5"
                                 f.chkemail.Checked = True
                                 f.senales_acciones.Text = "AVISAR POLICIA"
                                 f.rest_senales_acciones.Text = "SOLO REGISTRAR"
                                 f.cmbTipoParametro.Text = "Zona"
                                 f.txt_sen_descripcion.Text = "PANICO GARAGE"
                                 f.btnAddFila.PerformClick()
                                 ' Choosing an existing row after adding makes the code and
                                 ' parameter boxes read-only, which the test requires.
                                 ElegirSenal("E130", "002")
                                 Return f.txt_sen_codigo.ReadOnly AndAlso f.txt_sen_parametro.ReadOnly
                             End Function)
        Assert.True(soloLectura)
        Assert.Contains(Grabar(), Function(m) m.Contains("fué guardada satisfactoriamente"))
        ' Traced: accionar 0, email 1 and sms 0 come from the boxes. AVISAR POLICIA is stored as
        ' 4, SOLO REGISTRAR as 3, and the Zona parameter type as UZ "Z".
        Assert.Equal("0|1|0|4|3|PANICO GARAGE|R150|003|5|Z",
                     Valor("select concat_ws('|', accionar+0, email+0, sms+0, cod_accion, r_cod_accion, descripcion, R_codigo, R_parametro, TRestaura, UZ) " &
                           "from n_m_personalizada where cod_grupo = '001' and cod_cuenta = '0001' and codigo = 'E150' and parametro = '003'"))
        AbrirCuenta("001", "0001", 4)
        ' After reloading, the new signal is found by code and parameter, and its cells are
        ' compared without column 0.
        Dim senal = En(Function() String.Join("|", Celdas(Cuentas().Grilla_senales, Fila(Cuentas().Grilla_senales, 4, "E150", 5, "003")).Skip(1)))
        Assert.Equal("0|1|0|E150|003|R150|003|5|PANICO GARAGE|AVISAR POLICIA|SOLO REGISTRAR|Z", senal)
    End Sub

End Class
