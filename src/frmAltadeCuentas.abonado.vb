Partial Public Class frmAltadeCuentas

    ''' <summary>
    ''' Nothing becomes an empty string; any other value goes through MySqlHelper.EscapeString, so
    ''' quotes inside it are escaped and do not end the single-quoted literal it is placed in. The
    ''' handlers of this form use it for the group and account keys and texts they concatenate into
    ''' SQL.
    ''' </summary>
    Private Shared Function sqlTexto(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(valor)
    End Function

    ''' <summary>
    ''' The combos are filled from precarga first, because limpiar picks items by index and only
    ''' does so when items exist. The grids are formatted before limpiar clears their rows. The
    ''' handler ends in the same state btnCancelar_Click leaves: HABILITADO, code box editable, key
    ''' prompt hidden.
    ''' </summary>
    Private Sub frmAltadeCuentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenaCombo_obj(cmbGrupo, precarga.codigoGrupo)
        ' If precarga.codigoGrupo is Nothing, Length throws and the empty Catch just skips the
        ' preselection.
        Try
            'con un solo grupo el combo queda vacio: se pone ese grupo
            If precarga.codigoGrupo.Length = 1 Then cmbGrupo.Text = precarga.codigoGrupo(0)
        Catch
        End Try
        LlenaCombo_obj(cmbTipoCuenta, precarga.tipoCuenta)
        LlenaCombo_obj(cmbTipoAlarma, precarga.tipoAlarma)
        LlenaCombo_obj(cmbMinorista, precarga.codigoMinorista)

        'plantillas: el indice 0 es "sin plantilla" (grupo_senales 000)
        cmbPlantillas.Items.Clear()
        cmbPlantillas.Items.Add("No utiliza plantilla de grupo.")
        ' Same guard: a Nothing plantilla array leaves only the first entry, so SelectedIndex 0
        ' below still has an item to select.
        Try
            For x As Integer = 0 To precarga.plantilla.Length - 1
                cmbPlantillas.Items.Add(precarga.plantilla(x))
            Next
        Catch
        End Try
        cmbPlantillas.SelectedIndex = 0

        'estados: el indice 0 no es valido, el indice k es el estado de cod_estado k-1
        LlenaCombo_obj(cmbEstado, precarga.estadoCuenta)

        clave_disponible = precarga.claveDisponible
        clave_borrado = precarga.claveBorrado
        clave_habilitado = precarga.claveHabilitado

        Me.minorista_actual.Text = Minorista_loged
        If Minorista_loged = "" Then
            Me.minorista_actual.BackColor = Color.Red
        Else
            Me.minorista_actual.BackColor = Color.Black
        End If
        ' With a logged minorista the combo is fixed to it, so accounts are entered under that
        ' minorista only; an empty or blank value leaves the choice open.
        If Trim(Minorista_loged) <> "" Then
            Me.cmbMinorista.Text = minorista_actual.Text
            Me.cmbMinorista.Enabled = False
        Else
            Me.cmbMinorista.Enabled = True    'minorista total..!!
        End If

        LlenaCombo_obj(cmb_tipo_usuario, precarga.tipoUsuario)
        ' The header list ends with a comma, so it splits into seven entries (the last one blank,
        ' width 0, flag F); ColumnCount is raised to seven first so every entry has a column.
        If tablaHorarios.ColumnCount < 7 Then tablaHorarios.ColumnCount = 7
        iniTabla_obj(tablaHorarios, "Usuario,Día,Entrada,Horas,Salida,Tolerancia,", "0,40,55,45,55,65,0", "F,T,T,T,T,T,F")
        calculaSalida()

        formatoGrillas()
        limpiar()
        cmbEstado.Text = "HABILITADO"
        txtCodCuenta.Enabled = True
        Clave_Baja.Text = ""
        Clave_Baja.Visible = False
        Label17.Visible = False
    End Sub

    ''' <summary>
    ''' Columnas de las grillas en el orden en que las lee btnGuardarCuenta_Click
    ''' (llenarGrid_obj las vuelca por posicion).
    ''' </summary>
    Private Sub formatoGrillas()
        ' Each ColumnCount check precedes its iniTabla_obj call so the grid has one column per
        ' header entry. For contactos the blank names at 6–11, 13 and 18, plus cod_contacto at 17,
        ' have width 0 and flag F. For usuarios the same holds for Línea, id_isis, cod_usuario and
        ' tipo_usuario at 12, 13, 14 and 16.
        If tablaContactos.ColumnCount < 23 Then tablaContactos.ColumnCount = 23
        iniTabla_obj(tablaContactos, "Hab,Orden,Nombre,Apellido,Teléfonos,Dirección,,,,,,,Contraseña,,Email,SMS,Llamar,cod_contacto,,General,Emergencia,SMS Técnico,Últ. Modif.", _
                     "30,40,100,100,110,120,0,0,0,0,0,0,80,0,40,40,45,0,0,50,70,75,80", "T,T,T,T,T,T,F,F,F,F,F,F,T,F,T,T,T,F,F,T,T,T,T")
        If tablaZonas.ColumnCount < 9 Then tablaZonas.ColumnCount = 9
        ' Column 6 of zonas has no name and width 0, so 9 headers still give the 7/8 positions
        ' used for interna and externa.
        iniTabla_obj(tablaZonas, "Hab,Zona,Nombre,Descripción,Cámara,Procede,,Interna,Externa", "30,40,150,250,80,50,0,50,50", "T,T,T,T,T,T,F,T,T")
        If tablaUsuarios.ColumnCount < 19 Then tablaUsuarios.ColumnCount = 19
        iniTabla_obj(tablaUsuarios, "Hab,Nro,Nombre,Apellido,Vigente,Control Horario,Palabra Secreta,ISIS,Caller Id,Clave DTMF,Período,Texto,Línea,id_isis,cod_usuario,Tipo,tipo_usuario,IMEI,BPM", _
                     "30,35,100,100,45,60,90,35,90,50,45,120,0,0,0,70,0,90,60", "T,T,T,T,T,T,T,T,T,T,T,T,F,F,F,T,F,T,T")
        If Grilla_senales.ColumnCount < 13 Then Grilla_senales.ColumnCount = 13
        ' No flag list is passed here, unlike the calls above, and the header list has 13 entries.
        iniTabla_obj(Grilla_senales, "Hab,Accionar,Email,SMS,Código,Parámetro,R. Código,R. Parámetro,T. Restaura,Descripción,Acción,R. Acción,UZ", _
                     "30,55,40,40,50,60,60,70,65,150,100,100,30")
        If tablaHP.ColumnCount < 6 Then tablaHP.ColumnCount = 6
        iniTabla_obj(tablaHP, "Hab,Día,Desde,Horas,Hasta,Tolerancia", "30,40,60,45,60,60")
        If tmpHorarios.ColumnCount < 6 Then tmpHorarios.ColumnCount = 6
        iniTabla_obj(tmpHorarios, "Usuario,Día,Entrada,Horas,Salida,Tolerancia", "40,30,50,40,50,50")
    End Sub

    ''' <summary>
    ''' Deja el formulario como al abrirlo, sin cuenta: conserva el grupo y las listas de los combos.
    ''' </summary>
    Private Sub limpiar()
        'primero la clave de la cuenta, asi los eventos de los controles ya no ven una cuenta cargada
        txtCodCuentaAnterior.Text = ""
        ' After the keys, the text boxes are reset to the defaults a new account starts with,
        ' whichever account was on screen before.
        txtCodGrupoAnterior.Text = ""
        txtCodCuenta.Text = ""

        txtNombre.Text = ""
        txtApellido.Text = ""
        txtDireccion.Text = ""
        txtBarrio.Text = ""
        txtLocalidad.Text = "Córdoba"
        txtCodPostal.Text = "5000"
        txtProvincia.Text = "Córdoba"
        txtTelefono.Text = ""
        txtMail.Text = ""
        txtArea.Text = ""
        txtClave.Text = ""
        txtclaveOP.Text = ""
        txtNotas.Text = ""
        txtTest1.Text = "1500"
        txtTest2.Text = "0"
        txtLatLon.Text = ""
        txtWebCamarasZonas.Text = ""
        txtUsuarioCamarasZonas.Text = ""
        txtContrasenaCamarasZonas.Text = ""
        txtConfiabilidad.Text = ""
        txtconfiabilidad2.Text = ""
        txtSenalesmax.Text = ""
        FechaAlta.Text = "0000-00-00"
        FechaBaja.Text = "0000-00-00"
        cmbReportes.Text = "DESACTIVADO"
        ' Index 0 of cmbEstado is the invalid entry, so a cleared form has no valid state; Load,
        ' btnCancelar_Click and the new-account branch of txtCodCuenta_LostFocus set HABILITADO
        ' afterwards.
        If cmbEstado.Items.Count > 0 Then cmbEstado.SelectedIndex = 0
        If cmbTipoCuenta.Items.Count > 0 Then cmbTipoCuenta.SelectedIndex = 0
        If cmbTipoAlarma.Items.Count > 0 Then cmbTipoAlarma.SelectedIndex = 0
        If cmbPlantillas.Items.Count > 0 Then cmbPlantillas.SelectedIndex = 0
        ' The logged minorista is reselected by text so the locked combo keeps it; otherwise the
        ' first minorista is selected.
        If Trim(Minorista_loged) <> "" Then
            cmbMinorista.Text = Minorista_loged
        ElseIf cmbMinorista.Items.Count > 0 Then
            cmbMinorista.SelectedIndex = 0
        End If
        cmbPOLI.SelectedIndex = -1
        CheckBox1.Checked = False
        chk_cualquierSenalEsTest.Checked = False
        chkDriverCambiado.Checked = False
        chkNroTelCambiado.Checked = False

        ' Rows are cleared before the cancel handlers run, so siguienteNumero finds empty grids
        ' and proposes 1 for both orden and zona.
        tablaContactos.Rows.Clear()
        tablaZonas.Rows.Clear()
        tablaUsuarios.Rows.Clear()
        tablaHorarios.Rows.Clear()
        tmpHorarios.Rows.Clear()
        btnCancelarUsuario_Click(Nothing, Nothing)
        Grilla_senales.Rows.Clear()
        tablaHP.Rows.Clear()
        tablanotas.Rows.Clear()
        DTPicker_ValueChanged(DTPicker, EventArgs.Empty)
        btnCancelarContacto_Click(Nothing, Nothing)
        btnCancelarZona_Click(Nothing, Nothing)

        ' The change flags go back to False last, so a fresh load starts unmodified; the
        ' TextChanged and SelectedIndexChanged handlers set them only while cuentaCargada is true.
        Audit.Text = ""
        BASADO = False
        modificado = False
        estaba_en_disponible = False
        razon_social_cambiada = False
        coordenadas_modificadas = False
    End Sub

    ''' <summary>
    ''' Carga la cuenta de cmbGrupo / txtCodCuenta; si no existe queda el formulario listo para una
    ''' cuenta nueva con ese codigo. frmBusqueda la llama despues de poner grupo y cuenta.
    ''' </summary>
    Public Sub txtCodCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodCuenta.LostFocus
        ' traerDatos marks a load in progress. It blocks re-entry while the load runs, and it
        ' makes cuentaCargada false so the edit handlers ignore the values being filled in below.
        If txtCodCuenta.Text.Trim = "" Or traerDatos Then Exit Sub
        If cmbGrupo.Text.Trim = "" Then
            MsgBox("Debe seleccionar un grupo", MsgBoxStyle.Critical, "Advertencia")
            Exit Sub
        End If
        traerDatos = True
        Dim grupo_ As String = cmbGrupo.Text.Trim
        Dim cuenta_ As String = txtCodCuenta.Text.Trim
        ' BASADO is copied before anything clears it, because limpiar resets it in the other
        ' branch.
        Dim basada As Boolean = BASADO
        Dim nueva As Admin_Web.Object_Cuenta
        Try
            ' The rest of the handler reads resultado as follows: 0 is an existing account, 2 is
            ' outside the operator's groups or minoristas, and any other value is handled as a new
            ' account.
            nueva = WebService.traerDatosCuenta(grupo_, cuenta_, OP_sql_gr, OP_sql_mi, op_mayorista)
        Catch ex As Exception
            MsgBox("No se pudieron traer los datos de la cuenta : " & ex.Message, MsgBoxStyle.Critical, "Error...")
            traerDatos = False
            Exit Sub
        End Try

        'fuera de los grupos y minoristas del operador (2) ni se carga ni se da de alta; una cuenta
        'basada en la cargada necesita un codigo nuevo
        Dim rechazo As String = ""
        If nueva.resultado = 2 Then
            rechazo = " no pertenece a sus grupos o minoristas"
        ElseIf basada And nueva.resultado = 0 Then
            rechazo = " ya existe, elija otro código"
        End If
        If rechazo <> "" Then
            MsgBox("La cuenta " & grupo_ & "-" & cuenta_ & rechazo, MsgBoxStyle.Critical, "Advertencia")
            ' Only the code is cleared; the screen data and BASADO stay, so the user can type
            ' another code.
            txtCodCuenta.Text = ""
            traerDatos = False
            Exit Sub
        End If

        ' In the based branch the controls keep the copied data, and only o and the Anterior keys
        ' move to the new code. Since resultado is not 0 here, cuentaCargada stays false for this
        ' account.
        If basada Then
            'cuenta nueva basada en la cargada: se conservan los datos
            o = nueva
            txtCodGrupoAnterior.Text = grupo_
            txtCodCuentaAnterior.Text = cuenta_
            BASADO = False
        Else
            ' limpiar empties txtCodCuenta and the Anterior keys, so the trimmed grupo_ and
            ' cuenta_ saved above are written back.
            limpiar()
            cmbGrupo.Text = grupo_
            txtCodCuenta.Text = cuenta_
            o = nueva
            txtCodGrupoAnterior.Text = grupo_
            txtCodCuentaAnterior.Text = cuenta_

            If o.resultado = 0 Then
                txtNombre.Text = o.nombre
                txtApellido.Text = o.apellido
                txtDireccion.Text = o.direccion
                txtBarrio.Text = o.barrio
                txtLocalidad.Text = o.localidad
                txtCodPostal.Text = o.codigoPostal
                txtProvincia.Text = o.provincia
                txtTelefono.Text = o.telefonos
                txtMail.Text = o.email
                txtArea.Text = o.area
                txtClave.Text = o.clave
                txtclaveOP.Text = o.claceOp
                txtNotas.Text = o.notas
                txtTest1.Text = o.test1.ToString
                txtTest2.Text = o.test2.ToString
                txtSenalesmax.Text = o.maxSenales.ToString
                txtConfiabilidad.Text = o.confiabilidad.ToString
                txtconfiabilidad2.Text = o.confiabilidad2.ToString
                FechaAlta.Text = o.fechaAlta
                FechaBaja.Text = o.fechaBaja
                txtLatLon.Text = o.latlon
                txtWebCamarasZonas.Text = o.camaraWeb
                txtUsuarioCamarasZonas.Text = o.camaraUser
                txtContrasenaCamarasZonas.Text = o.camaraPass
                Try
                    ' The state index is the code plus one, because index 0 is the invalid entry:
                    ' cod_estado 2 selects index 3. A non-numeric estado gives Val 0 and so index
                    ' 1. An index past the list throws and falls back to 0.
                    cmbEstado.SelectedIndex = Val(o.estado) + 1
                Catch
                    cmbEstado.SelectedIndex = 0
                End Try
                cmbTipoCuenta.Text = o.tipoCuenta
                cmbTipoAlarma.Text = o.tipoAlarma
                cmbMinorista.Text = o.minorista
                ' Only a name present in the list is selected; otherwise index 0 set by limpiar
                ' (no template) stays.
                If o.plantilla <> "" AndAlso cmbPlantillas.Items.Contains(o.plantilla) Then cmbPlantillas.Text = o.plantilla
                Try
                    ' cmbPoli is used directly as an index; an out-of-range value leaves the combo
                    ' with no selection.
                    cmbPOLI.SelectedIndex = o.cmbPoli
                Catch
                    cmbPOLI.SelectedIndex = -1
                End Try
                CheckBox1.Checked = o.chkHorario
                chk_cualquierSenalEsTest.Checked = o.chkCualquierSenalEsTest
                chkDriverCambiado.Checked = o.chkDriverCambiado
                chkNroTelCambiado.Checked = o.chkTelCambiado

                ' The two arrays pair grids and tables by position. horariosEstados goes to
                ' tablaHP and horariosPermitidos to tmpHorarios, so reordering one array without
                ' the other puts rows in the wrong grid.
                Dim grillas() As DataGridView = {tablaContactos, tablaZonas, tablaUsuarios, Grilla_senales, tablaHP, tmpHorarios, tablanotas}
                Dim tablas() As DataTable = {o.contactos, o.zonas, o.usuarios, o.senales, o.horariosEstados, o.horariosPermitidos, o.notas_detalle}
                For g As Integer = 0 To grillas.Length - 1
                    ' Each grid has its own Try, so one bad table leaves the others loaded; the
                    ' error only reaches the debug output.
                    Try
                        llenarGrid_obj(grillas(g), tablas(g))
                    Catch ex As Exception
                        Debug.Print(grillas(g).Name & " " & ex.Message)
                    End Try
                Next
                ' Headers and widths are reapplied after filling. The cancel handlers then propose
                ' the next orden and zona from the loaded rows: zones 1 to 8 give 9.
                formatoGrillas()
                btnCancelarContacto_Click(Nothing, Nothing)
                btnCancelarZona_Click(Nothing, Nothing)
            Else
                'cuenta nueva
                cmbEstado.Text = "HABILITADO"
                If Trim(Minorista_loged) <> "" Then cmbMinorista.Text = Minorista_loged
            End If
        End If

        ' This block runs for loaded, new and based accounts alike. estaba_en_disponible records
        ' the state as loaded, before the user can change it. The flags start False so only later
        ' edits count.
        estaba_en_disponible = (cmbEstado.Text = "DISPONIBLE")
        modificado = False
        razon_social_cambiada = False
        coordenadas_modificadas = False
        Clave_Baja.Text = ""
        Clave_Baja.Visible = False
        Label17.Visible = False
        ' The key is locked once loaded; btnCancelar_Click and Button15 enable it again.
        txtCodCuenta.Enabled = False
        ' traerDatos is released only after every control is filled, so none of those assignments
        ' mark the account as modified.
        traerDatos = False
        DTPicker_ValueChanged(DTPicker, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Cierto solo con una cuenta existente ya cargada y fuera de la carga.
    ''' </summary>
    Private Function cuentaCargada() As Boolean
        ' The four checks exclude the load in progress, an empty form, a new or based account
        ' (resultado not 0), and the moment after Button15 clears txtCodCuentaAnterior.
        Return Not traerDatos AndAlso o IsNot Nothing AndAlso o.resultado = 0 AndAlso txtCodCuentaAnterior.Text.Trim <> ""
    End Function

    Private Sub valida()
        'los textos que van entre comillas en el SQL de la cuenta
        Try
            ' The result of valida_ascii replaces a box's text only when it differs, so unchanged
            ' boxes raise no TextChanged. An exception ends the loop, leaving the remaining boxes
            ' unchecked.
            For Each caja As TextBox In New TextBox() {txtNombre, txtApellido, txtDireccion, txtBarrio, txtLocalidad, txtCodPostal, txtProvincia, _
                                                      txtTelefono, txtMail, txtArea, txtClave, txtclaveOP, txtNotas, _
                                                      txtWebCamarasZonas, txtUsuarioCamarasZonas, txtContrasenaCamarasZonas}
                Dim valor As String = valida_ascii(caja.Text)
                If valor <> caja.Text Then caja.Text = valor
            Next
        Catch ex As Exception
            Debug.Print("valida " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds "update tabla set campos where condicion" from finished SQL fragments given by the
    ''' caller. The statement is added to Audit before it runs, so a failed one is still listed
    ''' there.
    ''' </summary>
    Private Sub Modificar(ByVal tabla As String, ByVal campos As String, ByVal condicion As String)
        Dim resp_respuesta As Integer
        strsql = "update " & tabla & " set " & campos & " where " & condicion
        Audit.Text = Audit.Text & vbNewLine & strsql & ";"
        resp_respuesta = mysql_execute(strsql)
        ' mysql_execute returns -1 on failure. The user may retry any number of times; answering
        ' No throws, which stops the caller at this update.
        While resp_respuesta = -1
            Select Case MsgBox("Error al grabar datos de la cuenta, ¿ Intenta nuevamente ? ", MsgBoxStyle.YesNo, "Error")
                Case MsgBoxResult.Yes
                    resp_respuesta = mysql_execute(strsql)
                Case MsgBoxResult.No
                    Throw New Exception("Error al grabar datos de la cuenta")
            End Select
        End While
    End Sub

    Private Function ConsultarTipoCuenta() As String
        Return codigoDe(cmbTipoCuenta.Text, precarga.tipoCuenta, precarga.tipoCuenta_cod)
    End Function

    Private Function ConsultarTipoAlarma() As String
        Return codigoDe(cmbTipoAlarma.Text, precarga.tipoAlarma, precarga.tipoAlarma_cod)
    End Function

    ''' <summary>El codigo del nombre elegido segun las listas de precarga; "0" si no esta.</summary>
    Private Function codigoDe(ByVal nombre As String, ByVal nombres() As String, ByVal codigos() As Integer) As String
        ' nombres and codigos are parallel arrays searched by trimmed, case-sensitive text, and
        ' the code at the matching index is returned: "ALARMA " matching nombres(3) returns
        ' codigos(3). A Nothing array ends the search in the outer Catch with "0". A Nothing
        ' entry, or a codigos array shorter than nombres, only skips that index.
        Dim valor As String = "0"
        Try
            For t As Integer = 0 To nombres.Length - 1
                Try
                    If nombre.Trim.Equals(nombres(t).Trim) Then
                        valor = codigos(t).ToString
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch
        End Try
        Return valor
    End Function

    Private Sub btnBusqueda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusqueda.Click
        frmBusqueda.Show()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Back to the first tab, then the same end state as Load.
        sstab2.SelectedIndex = 0
        limpiar()
        cmbEstado.Text = "HABILITADO"
        txtCodCuenta.Enabled = True
        Clave_Baja.Text = ""
        Clave_Baja.Visible = False
        Label17.Visible = False
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub txtCodCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodCuenta.Click
        SelTXT(txtCodCuenta)
    End Sub

    Private Sub txtCodCuenta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodCuenta.TextChanged
        ' The tab caption shows group and code, for example "ABONADO 01-100"; it is cleared back
        ' to "ABONADO " when the code box is empty.
        If txtCodCuenta.Text.Trim = "" Then
            sstab2.TabPages.Item(0).Text = "ABONADO "
        Else
            sstab2.TabPages.Item(0).Text = "ABONADO " & cmbGrupo.Text & "-" & txtCodCuenta.Text.Trim
        End If
    End Sub

    Private Sub txtNombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.TextChanged
        ' Only an edit to a loaded existing account counts as a name change.
        If cuentaCargada() Then
            razon_social_cambiada = True
            modificado = True
        End If
    End Sub

    Private Sub txtTelefono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelefono.TextChanged
        ' The phone-change box is checked along with modificado, only for a loaded existing
        ' account.
        If cuentaCargada() Then
            chkNroTelCambiado.Checked = True
            modificado = True
        End If
    End Sub

    Private Sub cmbEstado_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEstado.SelectedIndexChanged
        'el cambio de estado de una cuenta existente pide la clave (la controla btnGuardarCuenta_Click)
        If cuentaCargada() Then
            ' Because cuentaCargada is false during Load, limpiar and the account load, the key
            ' prompt appears only when the user changes the state.
            Clave_Baja.Text = ""
            Clave_Baja.Visible = True
            Label17.Visible = True
        End If
    End Sub

    Private Sub cmbMinorista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinorista.SelectedIndexChanged
        If cuentaCargada() Then modificado = True
    End Sub

    Private Sub cmbTipoAlarma_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoAlarma.SelectedIndexChanged
        ' A change of alarm type on a loaded account also checks chkDriverCambiado.
        If cuentaCargada() Then
            chkDriverCambiado.Checked = True
            modificado = True
        End If
    End Sub

    ''' <summary>
    ''' "Actualiza Fecha": la fecha de alta de la cuenta pasa a ser hoy.
    ''' </summary>
    Private Sub Button18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' The update uses the Anterior keys, which hold the key the account was loaded under,
        ' rather than the editable boxes.
        If txtCodCuentaAnterior.Text.Trim = "" Then Exit Sub
        Dim hoy As String = Format(Now, "yyyy-MM-dd")
        strsql = "update cuentas set fecha_alta = '" & hoy & "' where cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & _
            "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
        If mysql_execute(strsql) = -1 Then
            MsgBox("Error al actualizar la fecha de alta", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' The screen is updated only after the database update succeeds.
        FechaAlta.Text = hoy
        razon_social_cambiada = False
    End Sub

    ''' <summary>
    ''' "Reset Confiabilidad 1 y 2": vuelven al valor con que empieza una cuenta nueva (la fila de
    ''' testeos que graba btnGuardarCuenta_Click).
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If txtCodCuentaAnterior.Text.Trim = "" Then Exit Sub
        Dim condicion As String = " where cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
        ' DEFAULT restores each column's default. The values are read back rather than assumed, so
        ' the boxes show what the database holds; if no testeos row exists, the boxes are left as
        ' they were.
        strsql = "update testeos set confiabilidad = DEFAULT, confiabilidad2 = DEFAULT" & condicion
        If mysql_execute(strsql) = -1 Then
            MsgBox("Error al resetear la confiabilidad", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Dim tmp As New DataTable
        OpenRS(tmp, "select confiabilidad, confiabilidad2 from testeos" & condicion)
        If tmp.Rows.Count > 0 Then
            txtConfiabilidad.Text = tmp.Rows(0).Item("confiabilidad").ToString
            txtconfiabilidad2.Text = tmp.Rows(0).Item("confiabilidad2").ToString
        End If
    End Sub

    ''' <summary>
    ''' "Base": una cuenta nueva basada en la cargada. Se conservan sus datos y se pide el codigo
    ''' nuevo; txtCodCuenta_LostFocus lo controla y las filas se graban como nuevas.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If txtCodCuentaAnterior.Text.Trim = "" Then Exit Sub
        BASADO = True
        ' With the Anterior keys empty, cuentaCargada is false and txtCodCuenta_LostFocus takes
        ' its based branch, which keeps the screen data.
        txtCodCuentaAnterior.Text = ""
        txtCodGrupoAnterior.Text = ""
        txtCodCuenta.Text = ""
        ' Zeroing cod_contacto (17), id_isis (13) and cod_usuario (14) makes every row look
        ' unsaved, as btnGuardarContacto marks a new contact with cod_contacto "0". Zones need
        ' nothing here because they are keyed by nro_zona.
        For i As Integer = 0 To tablaContactos.Rows.Count - 1
            tablaContactos.Item(17, i).Value = "0"
        Next
        For i As Integer = 0 To tablaUsuarios.Rows.Count - 1
            tablaUsuarios.Item(13, i).Value = "0"
            tablaUsuarios.Item(14, i).Value = "0"
        Next
        Clave_Baja.Text = ""
        Clave_Baja.Visible = False
        Label17.Visible = False
        txtCodCuenta.Enabled = True
        txtCodCuenta.Focus()
    End Sub

End Class
