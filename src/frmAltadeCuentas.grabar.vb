Imports MySql.Data.MySqlClient
Imports System.Threading
Partial Public Class frmAltadeCuentas

    ''' <summary>
    ''' Saves the account in a fixed order: state and key checks, minimum-data checks, custom
    ''' signals, the cuentas row, police flags, contacts, zones, allowed users with their n_isis
    ''' rows, user schedules, account schedules, and finally one auditoria row. In the grids, a Red
    ''' first cell or a first-cell value of "0" marks a row as disabled. Each write reports failure
    ''' as -1 from mysql_execute and asks the user whether to retry. Answering No throws, which ends
    ''' the save in the outer Catch. Statements already executed are not undone there.
    ''' </summary>
    Private Sub btnGuardarCuenta_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardarCuenta.Click
        ' True only when the selected state is DISPONIBLE. Later, this flag lets a save skip the
        ' three-contact, zone and user checks.
        Dim deshabilitando = cmbEstado.Text = "DISPONIBLE"
        ' If the account was loaded in DISPONIBLE and the form holds unsaved edits, it cannot be
        ' saved while it stays in DISPONIBLE. The operator must switch it to HABILITADO first.
        If Module1.estaba_en_disponible Then
            If deshabilitando AndAlso Module1.modificado Then
                MsgBox("La cuenta se encontraba en DISPONIBLE para grabar los cambios debe HABILITARLA", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        ' A HABILITADO account needs at least one contact whose column 21 holds "SI" or "1". If a
        ' cell is empty, its Value.ToString throws, the empty Catch swallows it, and the row
        ' counts as not set.
        If cmbEstado.Text = "HABILITADO" Then
            Dim ningun_contacto_habilitado As Boolean = True
            ' The loop does not stop at the first match. Any matching row clears the flag, and no
            ' row can set it back to True.
            For cf = 0 To tablaContactos.Rows.Count - 1
                Try
                    ' Only the exact texts "SI" and "1" count. Any other value, such as "si" or
                    ' "S", leaves the contact counted as not enabled for technical SMS.
                    If tablaContactos.Item(21, cf).Value.ToString = "SI" Or tablaContactos.Item(21, cf).Value.ToString = "1" Then
                        ningun_contacto_habilitado = False
                    End If
                Catch
                End Try
            Next
            ' The save is refused before valida runs and before any database work starts.
            If ningun_contacto_habilitado Then
                MsgBox("No hay ningun contacto habilitado para recibir SMS técnicos, no puede grabar esta cuenta", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        Try
            Dim cod_cuenta_ As String
            valida()

            Dim tmpDatosCuenta As New DataTable
            Dim i As Integer
            Dim fila As Integer
            Dim contactos_pendientes As Integer
            Dim resp_respuesta As Integer
            Dim grupo_ As String
            Dim codigo As String
            Dim param_1 As String
            Dim param_2 As String
            Dim param_3 As String
            Dim param_4 As String
            Dim param_5 As String
            Dim sql_personalizada As String
            Dim OP_personalizada As String
            Dim codigo_grupal As String
            Dim codigo_contacto As String
            Dim codigo_usuario As String
            Dim id_contacto As String
            Dim prioridad As String
            Dim nombre As String
            Dim apellido As String
            Dim direccion As String
            Dim descripcion As String
            Dim telefonos As String
            Dim vigente As String
            Dim horas As String
            Dim email As String
            Dim sms As String
            Dim llamadas As String
            Dim general As String
            Dim emergencia As String
            Dim sms_tecnico As String
            Dim chk_mail As String
            Dim chk_sms As String
            Dim chk_llamadas As String
            Dim contrasena As String
            Dim area As String
            Dim control_horario As String
            Dim at As String
            Dim nuevo As String
            Dim tipo_alarma As String
            Dim telefono1 As String
            Dim telefono2 As String
            Dim nombresin As String
            Dim Lazona As String
            Dim habilitado As String
            Dim tabla_zonas As DataTable
            Dim cuenta As String
            Dim pant As String
            Dim ultima_modificacion As String
            Dim fecha_dma As String
            Dim tipo_cuenta As String
            Dim estado_cuenta As String
            Dim grupo_senal As String
            Dim nro_dia As String
            Dim tolerancia As String
            Dim desde_av As Integer
            Dim hasta_av As Integer
            Dim grupo_anterior As String
            Dim grupo_cuenta As String
            ' Escaped group code that the delete and state-change branches below use as the
            ' account key. Later it is recomputed from the same text box as grupo_anterior.
            grupo_cuenta = sqlTexto(Me.txtCodGrupoAnterior.Text)
            'verifico que el estado sea valido, de lo contrario me hago el gil ;)
            If Me.cmbEstado.SelectedIndex < 1 Then
                MsgBox("Estado no válido", MsgBoxStyle.Critical, "Error...")
                Exit Sub
            End If
            ' When the key box is shown, every state change below must match one of the globals
            ' clave_borrado, clave_disponible or clave_habilitado, except the change to
            ' HABILITADO.
            If Clave_Baja.Visible Then
                ' With the correct key, BORRADO deletes the account and its dependent rows in
                ' several tables, all matched by group and account code. It then writes an audit
                ' row, resets the form and returns without running the save below.
                If cmbEstado.Text = "BORRADO" Then
                    If Clave_Baja.Text = clave_borrado Then
                        MsgBox("BORRANDO... Pres Enter", MsgBoxStyle.OkOnly)
                        ' Each delete matches the same two columns, cod_grupo and cod_cuenta,
                        ' taken from the "Anterior" text boxes. Editing the visible code fields
                        ' therefore does not change which account gets deleted.
                        strsql = "delete from cuentas where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from testeos where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from contactos where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from usuarios_permitidos where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from zonas where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from horarios_estado where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from horarios_usuarios_permitidos where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        strsql = "delete from horarios_usuarios_permitidos where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                        ' The audit entry records the operator name OPname and the local time as
                        ' yyyy-MM-dd HH:mm:ss, with a fixed text for the operation.
                        strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupo_cuenta & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & OPname & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','BORRADO DE CUENTA')"
                        mysql_execute(strsql)
                        MsgBox("BORRADO...Pres Enter", MsgBoxStyle.OkOnly)
                        ' The form is reset through the cancel handler. Exit Sub then leaves the
                        ' method from inside the Try, so the key box is not cleared or hidden at
                        ' the end of this method.
                        btnCancelar_Click(sender, e)
                        Exit Sub
                    Else
                        ' A wrong deletion key aborts the save. Because this is Exit Sub, the
                        ' typed key stays in the box.
                        MsgBox("Clave de borrado incorrecta... Cambie estado a habilitado o ingrese clave correcta Presione Enter", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                ElseIf cmbEstado.Text = "DISPONIBLE" Then
                    ' DISPONIBLE only checks its key and writes no audit row here. After that, the
                    ' normal save continues.
                    If Clave_Baja.Text <> clave_disponible Then
                        MsgBox("Clave de DISPONIBLE incorrecta... Cambie ingrese clave correcta Presione Enter", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                ElseIf cmbEstado.Text = "HABILITADO" Then
                    ' The change to HABILITADO needs no key. It only logs the change before the
                    ' save continues.
                    strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupo_cuenta & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & OPname & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','HABILITACION DE CUENTA')"
                    mysql_execute(strsql)
                ElseIf cmbEstado.Text <> "HABILITADO" Then
                    If Clave_Baja.Text <> clave_habilitado Then
                        MsgBox("Clave incorrecta, o estado incorrecto", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & grupo_cuenta & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & OPname & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','CAMBIO ESTADO DE CUENTA " & cmbEstado.Text & "')"
                    mysql_execute(strsql)
                    ' For these two states the deletion date is stamped in the database at once.
                    ' On the modify path, the cuentas update further down writes fecha_baja again
                    ' from the FechaBaja text box.
                    If cmbEstado.Text = "NO HABILITADO" Or cmbEstado.Text = "SUSPENDIDO" Then
                        strsql = "update cuentas set fecha_baja = now() where cod_grupo='" & grupo_cuenta & "' and cod_cuenta ='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                        mysql_execute(strsql)
                    End If
                End If
            End If
            ' This is only a warning. The save goes on for any state that got through the checks
            ' above.
            If cmbEstado.Text <> "HABILITADO" Then
                MsgBox("Atención! esta cuenta NO está HABILITADA", MsgBoxStyle.Critical)
            End If
            ' If the user answers Yes, Button18_Click_1 runs as if it had been clicked, before any
            ' data is written.
            If razon_social_cambiada Then
                If MsgBox("Ha modificado la Razón Social, ¿ desea actualizar la fecha de alta ?", MsgBoxStyle.YesNo, "Advertencia") = MsgBoxResult.Yes Then
                    Button18_Click_1(Me, New EventArgs)
                End If
            End If
            'reviso que se e haya nombrado un minorio si es necesario
            If Me.cmbMinorista.SelectedIndex < 2 Then
                ' This check only runs when the minorista combo's SelectedIndex is below 2 (none,
                ' 0 or 1). It then rejects "000", blank or the placeholder text. Indexes of 2 and
                ' above are accepted without looking at the text.
                If Me.cmbMinorista.Text = "000" Or Me.cmbMinorista.Text.Trim = "" Or _
                    Me.cmbMinorista.Text.Trim = "Seleccione..." Then
                    MsgBox("Debe seleccionar un minorista", MsgBoxStyle.Critical, "Advertencia")
                    Exit Sub
                End If
            End If
            'ahora grabo los datos del abonado y sus contactos

            'vienen de los componetes
            '---------->>>>>>>
            Label17.Visible = False
            ' Resets the label and shows the logged-in minorista. An empty OP_sql_mi paints the
            ' box red. Otherwise the minorista combo is disabled and hidden, but its Text is still
            ' read later for the minorista column.
            Label17.Text = "Clave de baja y modif:"
            minorista_actual.Text = Module1.Minorista_loged
            If OP_sql_mi.Trim = "" Then
                minorista_actual.BackColor = Color.Red
            Else
                minorista_actual.BackColor = Color.Black
                cmbMinorista.Enabled = False
                cmbMinorista.Visible = False
            End If
            ' otabla is only ever cleared in this method. It carries no data between the steps.
            Dim otabla As New DataTable
            ' Audit collects every SQL statement run during the save, each ended with ";". It is
            ' stored later as a single auditoria row, so it must start empty here.
            Audit.Text = ""
            grupo_anterior = sqlTexto(Me.txtCodGrupoAnterior.Text)
            ' Eight fields are required unless the state is DISPONIBLE. For example, if name and
            ' phone are blank, the message reads "Faltan Datos: Nombre Telefono" and the first tab
            ' is selected.
            If Me.txtCodCuentaAnterior.Text.Trim = "" Or Me.txtNombre.Text.Trim = "" Or _
                Me.txtTelefono.Text.Trim = "" Or Me.txtDireccion.Text.Trim = "" Or Me.txtClave.Text.Trim = "" Or Me.txtBarrio.Text.Trim = "" Or Me.txtLocalidad.Text.Trim = "" Or Me.txtApellido.Text.Trim = "" Then
                If cmbEstado.Text <> "DISPONIBLE" Then
                    Dim faltan As String = ""
                    If Me.txtCodCuentaAnterior.Text.Trim = "" Then faltan = faltan & " Codigo de cuenta"
                    If Me.txtNombre.Text.Trim = "" Then faltan = faltan & " Nombre"
                    If Me.txtTelefono.Text.Trim = "" Then faltan = faltan & " Telefono"
                    If Me.txtDireccion.Text.Trim = "" Then faltan = faltan & " Direccion"
                    If Me.txtClave.Text.Trim = "" Then faltan = faltan & " Clave"
                    If Me.txtBarrio.Text.Trim = "" Then faltan = faltan & " Barrio"
                    If Me.txtLocalidad.Text.Trim = "" Then faltan = faltan & " Localidad"
                    If Me.txtApellido.Text.Trim = "" Then faltan = faltan & " Apellido"
                    MsgBox("Faltan Datos:" & faltan, MsgBoxStyle.Critical, "FALTAN DATOS MINIMOS")
                    Me.sstab2.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            ' Counts enabled contacts by starting from the total number of rows and subtracting
            ' each row marked Red or "0". A row whose first cell throws is still counted. For
            ' example, 5 rows with 2 marked red leave 3, which passes.
            Dim cuenta_contactos_habilitados As Integer
            If Me.cmbEstado.Text = "HABILITADO" Then
                'reviso que haya verificando un mínimo de contactos
                cuenta_contactos_habilitados = tablaContactos.Rows.Count
                ' The count starts from every row in the grid, so a row with a blank order column
                ' still counts here. The contact save loop below skips such rows.
                For cf = 0 To tablaContactos.Rows.Count - 1
                    Try
                        If tablaContactos.Item(0, cf).Style.BackColor = Color.Red Or tablaContactos.Item(0, cf).Value.ToString = "0" Then
                            cuenta_contactos_habilitados = cuenta_contactos_habilitados - 1
                        End If
                    Catch
                    End Try
                Next

                ' Inside this HABILITADO branch deshabilitando is False, so only the count
                ' decides. Fewer than 3 moves to the contacts tab and aborts.
                If cuenta_contactos_habilitados < 3 And (Not deshabilitando) Then
                    MsgBox("Debe cargar al menos 3 contactos habilitados para habilitar la cuenta", MsgBoxStyle.Critical, "ADVERTENCIA")
                    Me.sstab2.SelectedIndex = 1
                    Exit Sub
                End If
            End If
            ' With no zones and Yes as the answer, the zones tab is selected and the save stops.
            ' Answering No saves the account with no zones.
            If tablaZonas.Rows.Count < 1 And (Not deshabilitando) Then
                If MsgBox("No cargó ninguna zona para esta cuenta", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ADVERTENCIA") = MsgBoxResult.Yes Then
                    Me.sstab2.SelectedIndex = 2
                    Exit Sub
                End If
            End If
            ' Answering Yes stops the save. The users tab is only selected when no minorista is
            ' logged in or the group code is RON, CMC or ALL. Otherwise the form stays on its
            ' current tab.
            If tablaUsuarios.Rows.Count < 1 And (Not deshabilitando) Then
                If MsgBox("No cargó ningun USUARIO para esta cuenta" & vbNewLine & vbNewLine & _
                          "desea hacerlo ahora ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ADVERTENCIA") = MsgBoxResult.Yes Then
                    If Module1.Minorista_loged = "" Or Module1.Codigo_grupo = "RON" Or Module1.Codigo_grupo = "CMC" Or Module1.Codigo_grupo = "ALL" Then
                        Me.sstab2.SelectedIndex = 3
                    End If
                    Exit Sub
                End If
            End If

            ' The wait cursor goes back to default both on success and in the outer Catch.
            Me.Cursor = Cursors.WaitCursor

            ' Both results are put into the cuentas statements without quotes, so they must be
            ' numeric text.
            tipo_cuenta = ConsultarTipoCuenta()
            tipo_alarma = ConsultarTipoAlarma()

            ' Converts the combo position to the stored state code. Index 1 gives "0", and index 4
            ' gives "3".
            estado_cuenta = CStr(Me.cmbEstado.SelectedIndex - 1)

            'borro las senales personalizadas que marco el usuario
            For l As Integer = 0 To Me.Grilla_senales.RowCount - 1
                ' Signals marked Red or "0" are deleted by codigo (column 4) and parametro (column
                ' 5) before the replace loop. A row with value "0" but a Yellow or Green colour is
                ' deleted here and then written back by that loop.
                Try
                    If Me.Grilla_senales.Item(0, l).Style.BackColor = Color.Red Or Me.Grilla_senales.Item(0, l).Value.ToString = "0" Then
                        strsql = "delete from n_m_personalizada where codigo = '" & sqlTexto(Me.Grilla_senales.Item(4, l).Value.ToString) & "' and parametro = '" & sqlTexto(Me.Grilla_senales.Item(5, l).Value.ToString) & "' and cod_grupo = '" & grupo_anterior & "' and cod_cuenta= '" & sqlTexto(Me.txtCodCuentaAnterior.Text.Trim) & "'"
                        mysql_execute(strsql)
                    End If
                Catch
                End Try
            Next
            'Borro para dar chance que se carguen a unos usuarios
            Dim tmpGrupoS As New DataTable : Dim tm_ As String
            ' Stored unquoted as chk_horario, 1 when CheckBox1 is ticked and 0 otherwise.
            Dim chk_hor As String
            If Me.CheckBox1.Checked Then
                chk_hor = "1"
            Else
                chk_hor = "0"
            End If


            '//////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////
            '//////////////////////////////////////////////////////////////////////////////////////////


            With Grilla_senales
                ' Only rows whose first cell is Yellow or Green are written. Rows of any other
                ' colour are left as they are in n_m_personalizada.
                For i = 0 To Grilla_senales.RowCount - 1
                    Try
                        If Grilla_senales.Item(0, i).Style.BackColor = Color.Yellow Or Grilla_senales.Item(0, i).Style.BackColor = Color.Green Then

                            Dim accionar_ As String
                            ' Columns 1 to 3 become 1 or 0 for accionar, email and sms. Only "SI"
                            ' or "1" after trimming counts as on.
                            If .Item(1, i).Value.ToString.Trim = "SI" Or .Item(1, i).Value.ToString.Trim = "1" Then
                                accionar_ = "1"
                            Else
                                accionar_ = "0"
                            End If
                            Dim email_ As String
                            If .Item(2, i).Value.ToString.Trim = "SI" Or .Item(2, i).Value.ToString.Trim = "1" Then
                                email_ = "1"
                            Else
                                email_ = "0"
                            End If
                            Dim sms_ As String
                            If .Item(3, i).Value.ToString.Trim = "SI" Or .Item(3, i).Value.ToString.Trim = "1" Then
                                sms_ = "1"
                            Else
                                sms_ = "0"
                            End If
                            ' Turns the action text in column 10 into its code. It looks the text
                            ' up in precarga.accion and takes the entry at the same index in
                            ' precarga.accion_cod. The first exact, case-sensitive match wins.
                            ' With no match the code stays "0".
                            Dim texto As String = .Item(10, i).Value.ToString.Trim
                            Dim cod_accion = "0"
                            For t = 0 To precarga.accion.Length - 1
                                Try
                                    If texto.Equals(precarga.accion(t).Trim) Then
                                        cod_accion = precarga.accion_cod(t).ToString
                                        Exit For
                                    End If
                                Catch ex As Exception
                                End Try
                            Next

                            ' The restore action in column 11 uses the same lookup. For example,
                            ' if its text equals precarga.accion(3), then r_cod_accion becomes
                            ' precarga.accion_cod(3), and an unknown text gives "0".
                            texto = .Item(11, i).Value.ToString.Trim
                            Dim r_cod_accion = "0"
                            For t = 0 To precarga.accion.Length - 1
                                Try
                                    If texto.Equals(precarga.accion(t).Trim) Then
                                        r_cod_accion = precarga.accion_cod(t).ToString
                                        Exit For
                                    End If
                                Catch ex As Exception
                                End Try
                            Next

                            ' REPLACE removes any existing row with the same key and inserts this
                            ' one. Column 12 goes to UZ, columns 6 and 7 to the restore code and
                            ' parameter, and column 9 to the description. Column 8 is put in
                            ' unquoted as TRestaura, so it must be numeric.
                            strsql = "REPLACE INTO n_m_personalizada (UZ,accionar, email, sms, codigo, parametro, cod_accion, r_cod_accion, descripcion, R_codigo, R_parametro, TRestaura, cod_grupo, cod_cuenta) values ('" & _
                                    sqlTexto(.Item(12, i).Value.ToString.Trim) & "'," & accionar_ & "," & email_ & "," & sms_ & ",'" & _
                                    sqlTexto(.Item(4, i).Value.ToString.Trim) & "','" & sqlTexto(.Item(5, i).Value.ToString.Trim) & "'," & _
                                    cod_accion & "," & r_cod_accion & ",'" & sqlTexto(.Item(9, i).Value.ToString.Trim) & "','" & _
                                    sqlTexto(.Item(6, i).Value.ToString.Trim) & "','" & sqlTexto(.Item(7, i).Value.ToString.Trim) & "'," & _
                                    .Item(8, i).Value.ToString.Trim & ",'" & grupo_anterior & "','" & _
                                    sqlTexto(Me.txtCodCuentaAnterior.Text.Trim) & "')"
                            ' Each statement is appended to the audit text before it runs, so the
                            ' stored audit also lists statements that failed.
                            Audit.Text = Audit.Text & vbNewLine & strsql & ";"

                            ' -1 from mysql_execute is the failure value. The loop repeats the
                            ' same statement for as long as the user answers Yes.
                            resp_respuesta = mysql_execute(strsql)
                            ' Answering No throws while resp_respuesta is still -1. The Catch When
                            ' filter then fails, the exception escapes to the outer Catch, and the
                            ' whole save stops. Any other error in a row, such as an empty cell,
                            ' is swallowed and only that row is skipped.
                            While resp_respuesta = -1
                                Select Case MsgBox("Error al grabar señales personalizadas, ¿ Intenta nuevamente ?", MsgBoxStyle.YesNo, "Error")
                                    Case MsgBoxResult.Yes
                                        resp_respuesta = mysql_execute(strsql)
                                    Case MsgBoxResult.No
                                        Throw New Exception("Error al grabar señales personalizadas")
                                End Select
                            End While
                        End If

                    Catch When resp_respuesta <> -1
                    End Try
                Next
            End With

            ' A template chosen past index 0 is looked up by its description to get cod_grupal. No
            ' matching row, or no template, stores "000".
            If Me.cmbPlantillas.SelectedIndex > 0 Then
                strsql = "select cod_grupal from n_m_grupos where descripcion = '" & Me.cmbPlantillas.Text & "'"
                tmpGrupoS.Clear()
                OpenRS(tmpGrupoS, strsql)
                If tmpGrupoS.Rows.Count > 0 Then
                    grupo_senal = tmpGrupoS.Rows(0).Item("cod_grupal").ToString
                Else
                    grupo_senal = "000"
                End If
            Else
                grupo_senal = "000"
            End If
            Dim intellitest As String
            ' Stored as the quoted text '1' or '0' in the intellitest column.
            If Me.chk_cualquierSenalEsTest.Checked Then
                intellitest = "1"
            Else
                intellitest = "0"
            End If
            ' These two check boxes go unquoted into chk_cambio_driver and chk_cambio_telefono as
            ' 1 or 0.
            Dim cambio_driver, cambio_telefono As String
            If Me.chkDriverCambiado.Checked Then
                cambio_driver = "1"
            Else
                cambio_driver = "0"
            End If
            If Me.chkNroTelCambiado.Checked Then
                cambio_telefono = "1"
            Else
                cambio_telefono = "0"
            End If

            ' Police combo index 0 sets the police-verification flag, index 1 sets verificar and
            ' index 2 sets contactar. Any other index leaves all three at "0".
            Dim verifica_policia = "0"
            Dim verificar = "0", contactar = "0"
            Select Case cmbPOLI.SelectedIndex
                Case 0
                    verifica_policia = "1"
                Case 1
                    verificar = "1"
                Case 2
                    contactar = "1"
            End Select

            ' A wrongly formatted account phone only shows the format help. The phone is saved as
            ' typed.
            If Not numero_DDN(txtTelefono.Text) Then MsgBox(formatoTelefono, MsgBoxStyle.Information, "Telefono de cuenta mal cargado")

            Try
                ' The test periods go unquoted into SQL, so they are made numeric with Val. For
                ' example "12abc" becomes "12" and "" becomes "0".
                txtTest1.Text = Val(txtTest1.Text).ToString
            Catch ex As Exception
                txtTest1.Text = "0"
            End Try

            Try
                txtTest2.Text = Val(txtTest2.Text).ToString
            Catch ex As Exception
                txtTest2.Text = "0"
            End Try
            ' When the coordinates are unchanged, these stay empty and actualizado_GPS stays
            ' Nothing. Concatenation treats Nothing as an empty string, so the GPS columns are
            ' neither written nor changed.
            Dim campos_GPS = ""
            Dim valores_GPS = ""
            Dim actualizado_GPS As String
            Dim Latitud, Longitud As String
            If coordenadas_modificadas Then
                Try
                    ' The text is split on the comma. "-34.6,-58.4" gives latitude "-34.6" and
                    ' longitude "-58.4". Text with no comma makes coord(1) throw, and both values
                    ' become "0". Both go into the SQL unquoted.
                    Dim coord() As String = Me.txtLatLon.Text.Split(",")
                    Latitud = coord(0)
                    Longitud = coord(1)
                Catch ex As Exception
                    Latitud = "0"
                    Longitud = "0"
                End Try
                campos_GPS = ", gps_lat, gps_lon, gps_OpNombre, gps_opCuando"
                valores_GPS = "," & Latitud & "," & Longitud & ",'" & OPname & "',now()"
                actualizado_GPS = ",gps_lat =" & Latitud & " ,gps_lon = " & Longitud & " , gps_OpNombre = '" & OPname & " (manualmente)',gps_OpCuando = now()"
            End If

            ' A nonzero o.resultado takes the full REPLACE path. That path sets fecha_alta to
            ' today, document type and number to constants, and pais to a fixed value. In the mail
            ' field, semicolons are stored as "|".
            If o.resultado <> 0 Then      'se entra por aca cuando es una cuenta nueva
                strsql = "replace into cuentas(chk_cambio_driver, chk_horario,cod_cuenta,cod_grupo,tipo_alarma,nombre,apellido,tipo_doc,nro_doc,direccion,localidad,barrio,cod_postal," & _
                "provincia,pais,telefonos,email,area,clave,claveop,fecha_alta,tipo_cuenta,cod_estado,notas,protocolo,test,test2,minorista,grupo_senales,intellitest,chk_cambio_telefono,verificar, contactar, camaraWeb, camaraUser, camaraPass" & campos_GPS & ")" & _
                "values (" & cambio_driver & "," & chk_hor & ",'" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "'," & _
                    tipo_alarma & ",'" & sqlTexto(txtNombre.Text) & "','" & sqlTexto(txtApellido.Text) & "','" & "D.N.I.'" & ",'" & "0" & "','" & sqlTexto(txtDireccion.Text) & "','" & _
                    sqlTexto(txtLocalidad.Text) & "','" & sqlTexto(txtBarrio.Text) & "','" & sqlTexto(txtCodPostal.Text) & "','" & sqlTexto(txtProvincia.Text) & "','" & "Argentina" & "','" & _
                    sqlTexto(txtTelefono.Text) & "','" & sqlTexto(txtMail.Text.Replace(";", "|")) & "','" & sqlTexto(txtArea.Text) & "','" & sqlTexto(txtClave.Text) & "','" & sqlTexto(txtclaveOP.Text) & "','" & _
                    Format(Now(), "yyyy-MM-dd") & "'," & tipo_cuenta & "," & _
                    estado_cuenta & ",'" & sqlTexto(txtNotas.Text) & "',' ',"
                ' Second half of the values list. The test periods are unquoted, protocolo is a
                ' single space, and the camera fields are trimmed. The GPS values are appended
                ' only when the coordinates changed.
                strsql = strsql & txtTest1.Text & "," & txtTest2.Text & _
                    ",'" & sqlTexto(cmbMinorista.Text) & "','" & grupo_senal & "','" & _
                    intellitest & "','" & cambio_telefono & "'," & verificar & "," & contactar & ",'" & sqlTexto(txtWebCamarasZonas.Text.Trim) & "','" & sqlTexto(txtUsuarioCamarasZonas.Text.Trim) _
                    & "','" & sqlTexto(txtContrasenaCamarasZonas.Text.Trim) & "'" & valores_GPS & ")"
                Audit.Text = Audit.Text & vbNewLine & strsql & ";"

                resp_respuesta = mysql_execute(strsql)
                While resp_respuesta = -1
                    Select Case MsgBox("Error al grabar datos de la cuenta, ¿ Intenta nuevamente ? ", MsgBoxStyle.YesNo, "Error")
                        Case MsgBoxResult.Yes
                            resp_respuesta = mysql_execute(strsql)
                        Case MsgBoxResult.No
                            Throw New Exception("Error al grabar datos de la cuenta")
                    End Select
                End While
                ' Creates or replaces the testeos row for the new account. Its result is not
                ' checked, and no retry is offered.
                strsql = "replace into testeos(cod_cuenta,cod_grupo) values('" & sqlTexto(Trim(Me.txtCodCuentaAnterior.Text)) & "','" & grupo_anterior & "')"
                Audit.Text = Audit.Text & vbNewLine & strsql & ";"
                mysql_execute(strsql)
            Else
                'modificar:
                Dim act As String

                ' The modify path sends a SET list and does not replace the row, so columns that
                ' are not listed keep their values. fecha_baja comes from the FechaBaja text box.
                ' The GPS assignments are only added when the coordinates were edited.
                act = "chk_horario=" & chk_hor & ",chk_cambio_driver=" & cambio_driver & ",tipo_alarma=" & tipo_alarma & ",nombre='" & sqlTexto(txtNombre.Text) & "',apellido='" & sqlTexto(txtApellido.Text) & "',tipo_doc='D.N.I.',nro_doc=0 ,direccion='" _
                  & sqlTexto(txtDireccion.Text) & "',localidad='" & sqlTexto(txtLocalidad.Text) & "',provincia='" & sqlTexto(txtProvincia.Text) & "', pais='Argentina', telefonos='" _
                  & sqlTexto(txtTelefono.Text) & "', email='" & sqlTexto(txtMail.Text.Replace(";", "|")) & "', barrio='" & sqlTexto(txtBarrio.Text) & "', area='" & sqlTexto(txtArea.Text) & "', cod_postal='" _
                      & sqlTexto(txtCodPostal.Text) & "', clave='" & sqlTexto(txtClave.Text) & "', claveop='" & sqlTexto(txtclaveOP.Text) & "', fecha_baja='" & sqlTexto(Me.FechaBaja.Text) & "', cod_estado=" & estado_cuenta & ", tipo_cuenta=" & tipo_cuenta _
                      & ", notas='" & sqlTexto(txtNotas.Text) & "', test=" & txtTest1.Text & " , test2=" & txtTest2.Text & " , protocolo=' ', minorista='" & sqlTexto(cmbMinorista.Text) & "', grupo_senales = '" & grupo_senal _
                      & "', intellitest = '" & intellitest & "', chk_cambio_telefono = " & cambio_telefono & ", verificar = " & verificar & ", contactar = " & contactar & ",camaraWeb = '" & sqlTexto(txtWebCamarasZonas.Text.Trim) _
                      & "', camaraUser = '" & sqlTexto(txtUsuarioCamarasZonas.Text.Trim) & "', camaraPass = '" & sqlTexto(txtContrasenaCamarasZonas.Text.Trim) & "'" & actualizado_GPS

                ' Modificar gets the table, the SET list and the WHERE clause for this group and
                ' account. Its result is not checked here.
                Modificar("cuentas", act, "cod_grupo='" & grupo_anterior & "' and cod_cuenta='" & sqlTexto(txtCodCuentaAnterior.Text) & "' ")
            End If


            ' The chk_policia condition means only a real change updates anything. Enabling sets
            ' fecha_alta_policia only when the flag was 0, so an account that is already enabled
            ' keeps its original date. Disabling works the same way for fecha_baja_policia.
            If verifica_policia = "1" Then
                strsql = "update cuentas set fecha_alta_policia = now(), chk_policia = 1 where chk_policia = 0 and cod_grupo = '" & grupo_anterior & "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
            Else
                strsql = "update cuentas set fecha_baja_policia = now(), chk_policia = 0 where chk_policia = 1 and cod_grupo = '" & grupo_anterior & "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
            End If
            Audit.Text = Audit.Text & vbNewLine & strsql & ";"
            ' A failure here has no retry prompt. It throws straight to the outer Catch, after the
            ' cuentas row has already been written.
            If mysql_execute(strsql) = -1 Then Throw New Exception("Error al cambiar estado de policia.")

            '_________________________________________________________________________________
            '--guardo los datos de los contactos
            contactos_pendientes = -1
            ' The body runs only once, because contactos_pendientes is set to 0 at the end of
            ' every pass. Rows are written whenever the grid has at least one row.
            While contactos_pendientes = -1
                fila = 0
                'solo trato de grabar si hay al menos 3 contactos
                If Me.tablaContactos.Rows.Count < 3 Then
                    contactos_pendientes = 0
                End If
                If tablaContactos.Rows.Count > 0 Then

                    For i = 0 To tablaContactos.Rows.Count - 1
                        Try

                            ' Rows with a blank order (column 1) are skipped. Name, surname,
                            ' phones, address, password and date come from columns 2, 3, 4, 5, 12
                            ' and 22.
                            If tablaContactos.Item(1, i).Value.ToString.Trim <> "" Then
                                codigo_contacto = tablaContactos.Item(1, i).Value.ToString
                                nombre = tablaContactos.Item(2, i).Value.ToString
                                apellido = tablaContactos.Item(3, i).Value.ToString
                                telefonos = tablaContactos.Item(4, i).Value.ToString
                                contrasena = tablaContactos.Item(12, i).Value.ToString
                                direccion = tablaContactos.Item(5, i).Value.ToString
                                ultima_modificacion = tablaContactos.Item(22, i).Value.ToString
                                ' A wrongly formatted phone only warns, and names the contact. The
                                ' contact is still saved.
                                If Not numero_DDN(telefonos) Then
                                    MsgBox(formatoTelefono, MsgBoxStyle.Information, "Telefono de " & nombre & " " & apellido & " mal cargado")
                                End If
                                ' A date longer than 8 characters is read as dd/MM/yyyy and
                                ' reordered with Mid. "18/09/1983" takes positions 7-10, 4-5 and
                                ' 1-2 and becomes "1983/09/18". Shorter text stores an empty date.
                                If tablaContactos.Item(22, i).Value.ToString.Trim.Length > 8 Then

                                    fecha_dma = tablaContactos.Item(22, i).Value.ToString
                                    '18/09/1983
                                    ultima_modificacion = Mid(fecha_dma, 7, 4) & "/" & Mid(fecha_dma, 4, 2) & "/" & Mid(fecha_dma, 1, 2)

                                Else
                                    ultima_modificacion = ""
                                End If
                                ' The flags start at 0 and the contact starts enabled. Columns 14,
                                ' 15, 16, 19, 20 and 21 set email, SMS, calls, general, emergency
                                ' and technical SMS when they hold "SI" or "1".
                                email = "0"
                                sms = "0"
                                llamadas = "0"
                                habilitado = "1"
                                general = "0"
                                emergencia = "0"
                                sms_tecnico = "0"

                                If tablaContactos.Item(14, i).Value.ToString = "SI" Or tablaContactos.Item(14, i).Value.ToString = "1" Then email = "1"
                                If tablaContactos.Item(15, i).Value.ToString = "SI" Or tablaContactos.Item(15, i).Value.ToString = "1" Then sms = "1"
                                If tablaContactos.Item(16, i).Value.ToString = "SI" Or tablaContactos.Item(16, i).Value.ToString = "1" Then llamadas = "1"
                                If tablaContactos.Item(19, i).Value.ToString = "SI" Or tablaContactos.Item(19, i).Value.ToString = "1" Then general = "1"


                                '----------------
                                If tablaContactos.Item(20, i).Value.ToString = "SI" Or tablaContactos.Item(20, i).Value.ToString = "1" Then emergencia = "1"
                                If tablaContactos.Item(21, i).Value.ToString = "SI" Or tablaContactos.Item(21, i).Value.ToString = "1" Then sms_tecnico = "1"
                                ' The contact is saved as disabled, not deleted, when its first
                                ' cell is Red or "0".
                                If tablaContactos.Item(0, i).Style.BackColor = Color.Red Or tablaContactos.Item(0, i).Value.ToString = "0" Then habilitado = "0"
                                ' Column 17 holds the database id of a contact that already
                                ' exists. If it cannot be read, "0" is kept and the row is treated
                                ' as new.
                                Dim cod_contacto = "0"
                                Try
                                    cod_contacto = tablaContactos.Item(17, i).Value.ToString
                                Catch
                                End Try
                                ' Values are cut to 20 or 30 characters before sqlTexto runs, so
                                ' these limits count the characters as typed.
                                nombre = sqlTexto(Mid(nombre, 1, 20))
                                apellido = sqlTexto(Mid(apellido, 1, 20))
                                telefonos = sqlTexto(Mid(telefonos, 1, 30))
                                contrasena = sqlTexto(Mid(contrasena, 1, 30))
                                direccion = sqlTexto(Mid(direccion, 1, 30))
                                ' An id of 0 inserts a new contact. Val also gives 0 for blank or
                                ' non-numeric text. A nonzero id, such as "57", REPLACEs the row
                                ' with that cod_contacto, so its other columns are overwritten.
                                If Val(cod_contacto) = 0 Then
                                    strsql = "insert into contactos(orden,nombre,apellido,telefonos,contrasena,cod_cuenta,cod_grupo,chk_email,chk_sms,chk_llamar, chk_hab, chk_general, chk_emergencia, chk_tecnico, ultima_modificacion,direccion)values ('" & codigo_contacto & "','" & nombre & "','" &
                                        apellido & "','" & telefonos & "','" & contrasena & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "'," & _
                                        email & "," & sms & ", " & llamadas & "," & habilitado & ", " & general & ", " & emergencia & ", " & sms_tecnico & ",'" & ultima_modificacion _
                                        & "','" & direccion & "')"
                                Else
                                    id_contacto = tablaContactos.Item(17, i).Value.ToString.Trim
                                    strsql = "replace into contactos(cod_contacto,orden,nombre,apellido,telefonos,contrasena,cod_cuenta,cod_grupo,chk_email,chk_sms,chk_llamar, chk_hab, chk_general, chk_emergencia, chk_tecnico, ultima_modificacion,direccion)values (" & id_contacto & ",'" & codigo_contacto & "','" & nombre & "','" &
                                    apellido & "','" & telefonos & "','" & contrasena & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "'," & _
                                    email & "," & sms & ", " & llamadas & "," & habilitado & ", " & general & ", " & emergencia & ", " & sms_tecnico & ",'" & ultima_modificacion _
                                    & "','" & direccion & "')"
                                End If
                                Audit.Text = Audit.Text & vbNewLine & strsql & ";"

                                resp_respuesta = mysql_execute(strsql)
                                While resp_respuesta = -1
                                    Select Case MsgBox("Error al grabar datos de contacto, ¿ Intenta nuevamente ?", MsgBoxStyle.YesNo, "Error")
                                        Case MsgBoxResult.Yes
                                            resp_respuesta = mysql_execute(strsql)
                                        Case MsgBoxResult.No
                                            Throw New Exception("Error al grabar datos de contacto")
                                    End Select
                                End While
                                ' Setting the flag inside the row loop has no further effect,
                                ' because it is set to 0 again after the loop.
                                contactos_pendientes = 0

                            End If
                        Catch When resp_respuesta <> -1
                        End Try
                    Next
                End If
                contactos_pendientes = 0
            End While

            '--------
            '--Aqui guardo las zonas
            '////////////////////////////////////////////
            '//////////////////////////////////////////////
            '/////////////////////////////////////////


            tabla_zonas = New DataTable 'data2
            ' For zones, column 1 is the zone number and column 2 the name. Column 3 is the
            ' description, column 4 the camera, and column 5 the origin, of which only its first
            ' character is kept.
            Dim camara As String
            Dim interna, externa, procede As String
            If tablaZonas.Rows.Count > 0 Then
                For i = 0 To tablaZonas.Rows.Count - 1
                    Try
                        ' Rows with a blank zone number are skipped. The name is cut to 30
                        ' characters, the description to 100 and the camera to 30.
                        If tablaZonas.Item(1, i).Value.ToString.Trim <> "" Then
                            Lazona = tablaZonas.Item(1, i).Value.ToString
                            nombre = tablaZonas.Item(2, i).Value.ToString
                            descripcion = tablaZonas.Item(3, i).Value.ToString
                            camara = tablaZonas.Item(4, i).Value.ToString
                            procede = tablaZonas.Item(5, i).Value.ToString
                            habilitado = "1"
                            '----

                            nombre = sqlTexto(Mid(nombre, 1, 30))
                            descripcion = sqlTexto(Mid(descripcion, 1, 100))
                            procede = Mid(procede, 1, 1)
                            camara = sqlTexto(Mid(camara, 1, 30))




                            ' The zone is stored as disabled when its first cell is Red or "0". It
                            ' is not deleted.
                            If tablaZonas.Item(0, i).Style.BackColor = Color.Red Or tablaZonas.Item(0, i).Value.ToString = "0" Then
                                habilitado = "0"
                            End If
                            ' Columns 7 and 8 count only the exact value "1". "SI" stores 0 for
                            ' interna and externa.
                            If tablaZonas.Item(7, i).Value.ToString.Trim = "1" Then
                                interna = "1"
                            Else
                                interna = "0"
                            End If
                            If tablaZonas.Item(8, i).Value.ToString.Trim = "1" Then
                                externa = "1"
                            Else
                                externa = "0"
                            End If

                            ' REPLACE overwrites the zone with the same key. All values are
                            ' quoted, including chk_hab, which is the only unquoted one.
                            strsql = "replace into zonas(chk_hab,nro_zona,nombre,descripcion,cod_cuenta,cod_grupo,procede,camara,interna, externa) values (" & habilitado & ",'" &
                                Lazona & "','" & nombre & "','" & descripcion & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "','" & procede & "','" & camara & "','" & interna & "','" & externa & "')"
                            Audit.Text = Audit.Text & vbNewLine & strsql & ";"

                            resp_respuesta = mysql_execute(strsql)
                            ' Each zone write is followed by a 200 ms pause, so 50 zones add about
                            ' 10 seconds to the save.
                            Try
                                Thread.Sleep(200)
                            Catch
                            End Try
                            While resp_respuesta = -1
                                Select Case MsgBox("Error al grabar zonas, ¿ Intenta nuevamente ?", MsgBoxStyle.YesNo, "Error")
                                    Case MsgBoxResult.Yes
                                        resp_respuesta = mysql_execute(strsql)
                                    Case MsgBoxResult.No
                                        Throw New Exception("Error al grabar zonas")
                                End Select
                            End While
                        End If
                    Catch When resp_respuesta <> -1
                    End Try
                Next

            End If


            '--grabo los usuarios permitidos
            If tablaUsuarios.Rows.Count > 0 Then
                ' Allowed users: column 1 is the user number. Rows where it is blank or unreadable
                ' are skipped.
                For i = 0 To tablaUsuarios.Rows.Count - 1
                    Try
                        codigo_contacto = ""
                        Try
                            codigo_contacto = tablaUsuarios.Item(1, i).Value.ToString.Trim
                        Catch
                        End Try
                        habilitado = "1"
                        Try
                            ' The user is stored as disabled when the first cell is Red or "0". A
                            ' failure to read that cell leaves the user enabled.
                            If tablaUsuarios.Item(0, i).Style.BackColor = Color.Red Or tablaUsuarios(0, i).Value.ToString = "0" Then
                                habilitado = "0"
                            End If
                        Catch
                        End Try
                        If codigo_contacto <> "" Then


                            codigo_usuario = tablaUsuarios.Item(1, i).Value.ToString
                            nombre = tablaUsuarios.Item(2, i).Value.ToString
                            apellido = tablaUsuarios.Item(3, i).Value.ToString
                            vigente = tablaUsuarios.Item(4, i).Value.ToString
                            contrasena = tablaUsuarios.Item(6, i).Value.ToString



                            '----
                            nombre = sqlTexto(Mid(nombre, 1, 50))
                            apellido = sqlTexto(Mid(apellido, 1, 50))
                            ' vigente keeps its first two characters. Names are cut to 50
                            ' characters and the secret word to 30.
                            vigente = Mid(vigente, 1, 2)
                            contrasena = sqlTexto(Mid(contrasena, 1, 30))


                            ' Disabled users always store control_horario "NO", whatever column 5
                            ' says.
                            If habilitado = "1" Then
                                control_horario = tablaUsuarios.Item(5, i).Value.ToString
                            Else
                                control_horario = "NO"
                            End If
                            ' Column 14 is the existing row id and column 16 the user type, with
                            ' defaults "0" and "G" when the cells cannot be read.
                            Dim indice = "0"
                            Try
                                indice = tablaUsuarios.Item(14, i).Value.ToString.Trim
                            Catch
                            End Try
                            Dim tipo_usuario = "G"
                            Try
                                tipo_usuario = tablaUsuarios.Item(16, i).Value.ToString.Trim
                            Catch
                            End Try
                            ' An id of 0 inserts the user, and any other id REPLACEs the row with
                            ' that cod_usuario_permitido. The user number goes in unquoted, so it
                            ' must be numeric.
                            If Val(indice) = 0 Then
                                strsql = "insert into usuarios_permitidos(usuario_numero,nombre,apellido,vigente,control_horario,palabra_secreta,cod_cuenta,cod_grupo,chk_hab,tipo_usuario) values (" & _
                                    codigo_usuario & ",'" & nombre & "','" & apellido & "','" & vigente & "','" & control_horario & "','" & contrasena & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior _
                                    & "'," & habilitado & ",'" & tipo_usuario & "')"
                            Else
                                strsql = "replace into usuarios_permitidos(cod_usuario_permitido,usuario_numero,nombre,apellido,vigente,control_horario,palabra_secreta,cod_cuenta,cod_grupo,chk_hab,tipo_usuario) values ( " & _
                                    indice & "," & codigo_usuario & ",'" & nombre & "','" & apellido & "','" & vigente & "','" & control_horario & "','" & contrasena & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior _
                                    & "'," & habilitado & ",'" & tipo_usuario & "')"
                            End If

                            Audit.Text = Audit.Text & vbNewLine & strsql & ";"
                            resp_respuesta = mysql_execute(strsql)
                            While resp_respuesta = -1
                                Select Case MsgBox("Error al grabar usuarios permitidos, ¿ Intenta nuevamente ?", MsgBoxStyle.YesNo, "Error")
                                    Case MsgBoxResult.Yes
                                        resp_respuesta = mysql_execute(strsql)
                                    Case MsgBoxResult.No
                                        Throw New Exception("Error al grabar usuarios permitidos")
                                End Select
                            End While

                            ' Defaults for the n_isis row, used when the grid columns below cannot
                            ' be read.
                            Dim num_tel, clave_dtmf, periodo As String
                            Dim oid As String
                            Dim lid, mi_bpm_user As String
                            Dim texto, imei, caller_id As String
                            caller_id = ""
                            oid = "0"
                            periodo = "60"
                            clave_dtmf = "0000"
                            texto = "No informado"
                            imei = "ZZZZZZZZZZZZZZZ"
                            mi_bpm_user = "PIRRW"

                            ' Columns 8 to 18 are read inside one Try. If one cell throws, the
                            ' values before it are kept and the rest stay at their defaults. For
                            ' example, a failure at column 13 leaves oid, imei and bpm user at
                            ' their defaults.
                            Try
                                caller_id = Mid(tablaUsuarios.Item(8, i).Value.ToString.Trim, 1, 25)
                                clave_dtmf = Mid(tablaUsuarios.Item(9, i).Value.ToString, 1, 4)
                                periodo = Mid(tablaUsuarios.Item(10, i).Value.ToString, 1, 4)
                                texto = Mid(tablaUsuarios.Item(11, i).Value.ToString, 1, 100)
                                ' Val turns a blank or non-numeric id into "0", which then chooses
                                ' the insert below.
                                oid = Val(tablaUsuarios.Item(13, i).Value.ToString).ToString.Trim
                                imei = Mid(tablaUsuarios.Item(17, i).Value.ToString, 1, 15)
                                mi_bpm_user = Mid(tablaUsuarios.Item(18, i).Value.ToString, 1, 10)
                            Catch
                            End Try
                            ' linea_entrada is always written as "0".
                            lid = "0"         'por ahora no grabo el lid
                            ' An n_isis row is written only when there is a caller id and column 7
                            ' is "SI" or "1". An id of "0" inserts a new row. Otherwise the row
                            ' with that id is updated, and imei and linea_entrada are left as they
                            ' were.
                            If caller_id <> "" And (tablaUsuarios.Item(7, i).Value.ToString.Trim = "SI" Or tablaUsuarios.Item(7, i).Value.ToString.Trim = "1") Then
                                If oid = "0" Then
                                    strsql = "insert into n_isis (usuario_permitido,nombre,apellido,periodo,claveDTMF,Caller_Id,texto,linea_entrada,cod_cuenta,cod_grupo,imei, bpm_usuario) values (" & codigo_usuario & ",'" & nombre & " ','" &
                                        apellido & " ','" & periodo & "','" & clave_dtmf & "','" & caller_id & "','" & texto & "','" & lid & "','" & _
                                        sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "','" & imei & "','" & mi_bpm_user & "')"
                                Else
                                    strsql = "update n_isis set usuario_permitido = " & codigo_usuario & ", nombre = '" & nombre & "', apellido = '" & _
                                        apellido & "', periodo = '" & periodo & "', claveDTMF = '" & clave_dtmf & "', Caller_Id = '" & caller_id & "', texto = '" & _
                                        texto & "', bpm_usuario = '" & mi_bpm_user & "' where id = " & oid
                                End If

                                Audit.Text = Audit.Text & vbNewLine & strsql & ";"
                                resp_respuesta = mysql_execute(strsql)
                                While resp_respuesta = -1
                                    Select Case MsgBox("Error al grabar ISIS, ¿ Intenta nuevamente?", MsgBoxStyle.YesNo, "Error")
                                        Case MsgBoxResult.Yes
                                            resp_respuesta = mysql_execute(strsql)
                                        Case MsgBoxResult.No
                                            Throw New Exception("Error al grabar ISIS")
                                    End Select
                                End While
                                tmpDatosCuenta.Clear()
                            End If
                        End If
                    Catch When resp_respuesta <> -1
                    End Try
                Next
            End If
            '---Horarios por Usuario Permitido
            '*******************************
            '--!
            Dim usu_x As String = ""
            ' User schedules: tmpHorarios rows must be grouped by user number. The earlier
            ' schedule of a user is deleted each time the number differs from the row before it.
            ' For rows 5,5,7 this deletes once for 5 and once for 7. For rows 5,7,5, the third row
            ' deletes what the first one inserted.
            If tmpHorarios.Rows.Count > 0 Then
                For i = 0 To tmpHorarios.Rows.Count - 1
                    Try

                        codigo_contacto = ""
                        Try
                            codigo_contacto = tmpHorarios.Item(0, i).Value.ToString.Trim
                        Catch
                        End Try
                        If codigo_contacto <> "" Then


                            codigo_usuario = tmpHorarios.Item(0, i).Value.ToString
                            ' This delete runs before the "*" check below. A row whose day is "*"
                            ' therefore clears that user's schedule without adding one.
                            If usu_x <> codigo_usuario Then
                                strsql = "delete from horarios_usuarios_permitidos where cod_grupo='" & grupo_anterior & "' and cod_cuenta='" & sqlTexto(txtCodCuentaAnterior.Text) & "' and usuario_numero=" & codigo_usuario
                                usu_x = codigo_usuario
                                Audit.Text = Audit.Text & vbNewLine & strsql & ";"
                                mysql_execute(strsql)
                            End If
                            nombre = tmpHorarios.Item(1, i).Value.ToString.Trim

                            ' Days "Lu" to "Do" map to 1 to 7, "Sá" shares 6 with "Sa", "Fe" maps
                            ' to 9 and "Di" to 11, and anything else maps to 0. Here the day text
                            ' is stored as given, so "Sá" is not renamed.
                            nro_dia = "0"
                            Select Case nombre
                                Case "Lu"
                                    nro_dia = "1"
                                Case "Ma"
                                    nro_dia = "2"
                                Case "Mi"
                                    nro_dia = "3"
                                Case "Ju"
                                    nro_dia = "4"
                                Case "Vi"
                                    nro_dia = "5"
                                Case "Sa"
                                    nro_dia = "6"
                                Case "Sá"
                                    nro_dia = "6"
                                Case "Do"
                                    nro_dia = "7"
                                Case "Fe"
                                    nro_dia = "9"
                                Case "Di"
                                    nro_dia = "11"
                                Case Else
                                    nro_dia = "0"
                            End Select


                            ' apellido and email are reused for the from and to times and cut to 5
                            ' characters (HH:mm).
                            apellido = Mid(tmpHorarios.Item(2, i).Value.ToString, 1, 5)   'hora desde
                            horas = tmpHorarios.Item(3, i).Value.ToString    'horas
                            ' Hours go into SQL unquoted, so a decimal comma becomes a point. For
                            ' example "1,5" becomes 1.5.
                            horas = horas.Replace(",", ".")
                            email = Mid(tmpHorarios.Item(4, i).Value.ToString, 1, 5)       'hora hasta
                            tolerancia = tmpHorarios.Item(5, i).Value.ToString   'tolerancia


                            strsql = "insert into horarios_usuarios_permitidos(horas, usuario_numero,dia,entrada,salida,tolerancia,cod_cuenta,cod_grupo,nro_dia) values (" & horas & "," & codigo_usuario & ",'" & nombre & "','" & _
                                apellido & "','" & email & "','" & _
                                tolerancia & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "'," & nro_dia & ")"
                            If nombre <> "*" Then
                                Audit.Text = Audit.Text & vbNewLine & strsql & ";"
                                resp_respuesta = mysql_execute(strsql)
                                While resp_respuesta = -1
                                    Select Case MsgBox("Error al grabar horarios de usuarios permitidos, ¿ Intenta nuevamente ?", MsgBoxStyle.YesNo, "Error")
                                        Case MsgBoxResult.Yes
                                            resp_respuesta = mysql_execute(strsql)
                                        Case MsgBoxResult.No
                                            Throw New Exception("Error al grabar horarios de usuarios permitidos")
                                    End Select
                                End While
                            End If

                        End If
                    Catch When resp_respuesta <> -1
                    End Try
                Next
            End If

            '---guardo el horario activo
            strsql = "update horarios_estado set chk_hab = 2 where cod_grupo='" & grupo_anterior & "' and cod_cuenta='" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
            ' Mark and sweep: every current horarios_estado row is set to chk_hab 2. The REPLACEs
            ' below overwrite matching rows with 0 or 1. The delete after the loop removes rows
            ' still at 2, which are the rows no longer in tablaHP.
            mysql_execute(strsql)
            Audit.Text = Audit.Text & vbNewLine & strsql & ";"

            '--guardo los horarios------*******************-------
            otabla.Clear()

            ' Account schedules: column 1 is the day. Rows with a blank day are skipped and stay
            ' marked for deletion.
            For i = 0 To tablaHP.Rows.Count - 1
                Try

                    codigo_contacto = ""
                    Try
                        codigo_contacto = tablaHP.Item(1, i).Value.ToString.Trim
                    Catch
                    End Try
                    If codigo_contacto <> "" Then
                        nombre = tablaHP.Item(1, i).Value.ToString
                        nro_dia = "0"
                        Select Case nombre
                            Case "Lu"
                                nro_dia = "1"
                            Case "Ma"
                                nro_dia = "2"
                            Case "Mi"
                                nro_dia = "3"
                            Case "Ju"
                                nro_dia = "4"
                            Case "Vi"
                                nro_dia = "5"
                            Case "Sa"
                                nro_dia = "6"
                            Case "Sá"
                                nro_dia = "6"
                                ' Unlike the user schedules, "Sá" is stored as "Sa". This lets it
                                ' match the day comparison below.
                                nombre = "Sa"
                            Case "Do"
                                nro_dia = "7"
                            Case "Fe"
                                nro_dia = "9"
                            Case "Di"
                                nro_dia = "11"
                            Case Else
                                nro_dia = "0"
                        End Select

                        apellido = tablaHP.Item(2, i).Value.ToString  'hora desde
                        horas = tablaHP.Item(3, i).Value.ToString      'horas
                        email = tablaHP.Item(4, i).Value.ToString     'hora hasta
                        email = Mid(email, 1, 5)

                        tolerancia = tablaHP.Item(5, i).Value.ToString   'tolerancia


                        desde_av = 0
                        hasta_av = 0
                        habilitado = "1"
                        Try
                            If tablaHP.Item(0, i).Style.BackColor = Color.Red Or tablaHP.Item(0, i).Value.ToString = "0" Then
                                habilitado = "0"
                            End If
                        Catch
                        End Try
                        ' If the row is for today and its start time is already past, desde_av
                        ' gets the day of the month. "HH:mm" strings sort like times. For example,
                        ' at 14:30 on day 12 a Lu 08:00-18:00 row gets desde_av 12 and hasta_av 0.
                        ' Today is taken as the first two letters of the current culture's short
                        ' day name.
                        If nombre = Mid(Format(Now, "ddd"), 1, 2) And apellido < Format(Now, "HH:mm") Then
                            desde_av = DatePart("d", Now)    'día del mes
                        End If
                        ' The same rule applies to the end time. It is compared after being cut to
                        ' 5 characters, so "18:00:00" is compared as "18:00".
                        If nombre = Mid(Format(Now, "ddd"), 1, 2) And email < Format(Now, "HH:mm") Then
                            hasta_av = DatePart("d", Now)
                        End If

                        ' Writing chk_hab as 0 or 1 replaces the 2 marker on any existing row with
                        ' the same key, so the sweep keeps that row.
                        strsql = "replace into horarios_estado(dia,nro_dia,horas, desde,hasta,tolerancia,cod_cuenta,cod_grupo,desdeAV,hastaAV,chk_hab) values ('" & nombre & "','" & _
                            nro_dia & "'," & horas.Replace(",", ".") & ",'" & apellido & "','" & email & "','" & _
                            tolerancia & "','" & sqlTexto(txtCodCuentaAnterior.Text) & "','" & grupo_anterior & "'," & _
                            desde_av & "," & hasta_av & "," & habilitado & ")"
                        Audit.Text = Audit.Text & vbNewLine & strsql & ";"

                        resp_respuesta = mysql_execute(strsql)
                        While resp_respuesta = -1
                            Select Case MsgBox("Error al grabar horarios estado 2, ¿ Intenta nuevamente? ", MsgBoxStyle.YesNo, "Error")
                                Case MsgBoxResult.Yes
                                    resp_respuesta = mysql_execute(strsql)
                                Case MsgBoxResult.No
                                    Throw New Exception("Error al grabar horarios estado 2")
                            End Select
                        End While
                    End If
                Catch When resp_respuesta <> -1
                End Try
            Next
            ' Removes the account schedule rows that none of the REPLACEs above overwrote.
            strsql = "delete from horarios_estado where cod_grupo='" & grupo_anterior & "' and cod_cuenta='" & sqlTexto(txtCodCuentaAnterior.Text) & "' and chk_hab = 2"
            mysql_execute(strsql)

            Try
                otabla.Clear()
            Catch
            End Try

            ' One timestamp is taken for the combined audit row.
            Dim cuando__ = Format(Now(), "yyyy-MM-dd HH:mm:ss")
            ' Double quotes, backticks and character code 180 are removed from the collected
            ' statements, and sqlTexto runs on the result, before the text goes into one quoted
            ' auditoria value.
            Audit.Text = Replace(Audit.Text, """", "")
            Audit.Text = Replace(Audit.Text, "`", "")
            Audit.Text = Replace(Audit.Text, Chr(180), "")
            Audit.Text = sqlTexto(Audit.Text)
            ' The group and account are kept in grupox and cuentax from the text boxes before
            ' limpiar runs.
            grupox = Me.txtCodGrupoAnterior.Text
            cuentax = txtCodCuentaAnterior.Text
            strsql = "insert into auditoria(cod_grupo,cod_cuenta,operador,fecha,dato) values ('" & sqlTexto(grupox) & "','" & sqlTexto(cuentax) & "','" & OPname & "','" & cuando__ & "','" & Audit.Text & "')"
            mysql_execute(strsql)

            ' Clearing modificado means the DISPONIBLE check at the top does not block the next
            ' save.
            modificado = False
            MsgBox(vbNewLine & "Cuenta " & grupo_anterior & "-" & txtCodCuentaAnterior.Text & " fué guardada satisfactoriamente" & vbNewLine, MsgBoxStyle.Information, "Operación finalizada.")
            sstab2.SelectedIndex = 0
            sstab2.TabPages.Item(0).Text = "ABONADO "

            Me.Cursor = Cursors.Default
            Try
                otabla.Clear()
            Catch
            End Try

            ' After limpiar, the form is ready for a new account, with the state set to HABILITADO
            ' and the code box enabled.
            limpiar()

            Me.cmbEstado.Text = "HABILITADO"
            Me.txtCodCuenta.Enabled = True

        Catch ex As Exception
            ' Validation exits return before this point, so this Catch only gets errors raised
            ' during the save, such as answering No to a retry.
            Me.Cursor = Cursors.Default
            MsgBox("No se han grabado correctamente los datos : " & ex.Message.ToString)
        End Try
        ' Runs after a successful save and after the Catch. Exit Sub paths skip it, so on those
        ' paths the key box keeps its text and visibility.
        Clave_Baja.Text = ""
        Clave_Baja.Visible = False

    End Sub
End Class
