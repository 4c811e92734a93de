Partial Public Class frmAltadeCuentas

    'solapa USUARIOS: tablaUsuarios y tmpHorarios en el orden de columnas que graba btnGuardarCuenta_Click;
    'tablaHorarios muestra los horarios del usuario en edicion (columna 6 = fila de tmpHorarios)

    Private Function celda(ByVal grilla As DataGridView, ByVal col As Integer, ByVal fila As Integer) As String
        ' Convert.ToString turns an empty (Nothing) cell into "", so callers can Trim and compare
        ' without null checks.
        Return Convert.ToString(grilla.Item(col, fila).Value)
    End Function

    Private Function usuarioNumerico() As Boolean
        ' Like "*[!0-9]*" is true when any non-digit is present, so "12a" is rejected while " 12 "
        ' passes after Trim.
        If txtUsuarioNro.Text.Trim = "" Or txtUsuarioNro.Text.Trim Like "*[!0-9]*" Then
            MsgBox("El número de usuario debe ser numérico", MsgBoxStyle.Critical, "Advertencia")
            Return False
        End If
        Return True
    End Function

    Private Sub verHorariosUsuario()
        tablaHorarios.Rows.Clear()
        For i As Integer = 0 To tmpHorarios.Rows.Count - 1
            ' This keeps the rows of the number in the box and skips rows whose day was set to "*"
            ' by btnDelHorario_Click. With an empty box, nothing is shown.
            If txtUsuarioNro.Text.Trim <> "" And celda(tmpHorarios, 0, i).Trim = txtUsuarioNro.Text.Trim And celda(tmpHorarios, 1, i).Trim <> "*" Then
                ' Column 6 stores the tmpHorarios index so btnDelHorario_Click can find the source
                ' row. Every change to tmpHorarios rebuilds this table, keeping the index current.
                tablaHorarios.Rows.Add(celda(tmpHorarios, 0, i), celda(tmpHorarios, 1, i), celda(tmpHorarios, 2, i), celda(tmpHorarios, 3, i), _
                                       celda(tmpHorarios, 4, i), celda(tmpHorarios, 5, i), i.ToString)
            End If
        Next
    End Sub

    Private Sub tablaUsuarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaUsuarios.Click
        If tablaUsuarios.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = tablaUsuarios.CurrentRow.Index
        ' A non-empty ultFilaUsuario makes btnGuardarUsuario_Click overwrite this row instead of
        ' adding one.
        ultFilaUsuario = fila.ToString
        txtUsuarioNro.Text = celda(tablaUsuarios, 1, fila)
        txtNombreUsuario.Text = celda(tablaUsuarios, 2, fila)
        txtApellidoUsuario.Text = celda(tablaUsuarios, 3, fila)
        cmbVigente.Text = celda(tablaUsuarios, 4, fila)
        CmbControlHorario.Text = celda(tablaUsuarios, 5, fila)
        txtClaveUsuario.Text = celda(tablaUsuarios, 6, fila)
        cHKisis.Checked = marcado(celda(tablaUsuarios, 7, fila))
        isis_celular.Text = celda(tablaUsuarios, 8, fila)
        isis_clave.Text = celda(tablaUsuarios, 9, fila)
        isis_tiempo.Text = celda(tablaUsuarios, 10, fila)
        isis_sms.Text = celda(tablaUsuarios, 11, fila)
        ' Column 17 is only shown here. btnGuardarUsuario_Click never copies isis_imei back; it
        ' only sets "" on new rows.
        isis_imei.Text = celda(tablaUsuarios, 17, fila)
        isis_bpm_usuario.Text = celda(tablaUsuarios, 18, fila)
        Try
            ' This maps the stored code in column 16 back to the combo text via the aligned
            ' precarga arrays. With no match, the combo keeps its previous text, and any error is
            ' swallowed.
            For t As Integer = 0 To precarga.tipoUsuario_cod.Length - 1
                If precarga.tipoUsuario_cod(t) = celda(tablaUsuarios, 16, fila).Trim Then cmb_tipo_usuario.Text = precarga.tipoUsuario(t)
            Next
        Catch
        End Try
        verHorariosUsuario()
    End Sub

    Private Sub btnGuardarUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarUsuario.Click
        If Not usuarioNumerico() Then Exit Sub
        ' The phone number is validated only when BPM/ISIS is enabled.
        If cHKisis.Checked And Not numero_DDN(isis_celular.Text) Then
            MsgBox(formatoTelefono, MsgBoxStyle.Information, "Celular BPM/ISIS mal cargado")
            Exit Sub
        End If
        Dim fila As Integer
        ' An empty ultFilaUsuario means a new user. Columns 13 and 14 start at "0", and
        ' btn_borra_definitiva_usuarios_Click reads a 14 of 0 as "not in the base".
        If ultFilaUsuario = "" Then
            fila = tablaUsuarios.Rows.Add()
            tablaUsuarios.Item(0, fila).Style.BackColor = Color.FromArgb(0, 192, 0)
            tablaUsuarios.Item(0, fila).Value = ""
            tablaUsuarios.Item(13, fila).Value = "0"
            tablaUsuarios.Item(14, fila).Value = "0"
            tablaUsuarios.Item(17, fila).Value = ""
        Else
            fila = CInt(ultFilaUsuario)
            tablaUsuarios.Item(0, fila).Style.BackColor = Color.Yellow
        End If
        tablaUsuarios.Item(1, fila).Value = txtUsuarioNro.Text.Trim
        tablaUsuarios.Item(2, fila).Value = txtNombreUsuario.Text
        tablaUsuarios.Item(3, fila).Value = txtApellidoUsuario.Text
        tablaUsuarios.Item(4, fila).Value = cmbVigente.Text
        tablaUsuarios.Item(5, fila).Value = CmbControlHorario.Text
        tablaUsuarios.Item(6, fila).Value = txtClaveUsuario.Text
        tablaUsuarios.Item(7, fila).Value = unoCero(cHKisis.Checked)
        tablaUsuarios.Item(8, fila).Value = isis_celular.Text.Trim
        tablaUsuarios.Item(9, fila).Value = isis_clave.Text
        tablaUsuarios.Item(10, fila).Value = isis_tiempo.Text
        tablaUsuarios.Item(11, fila).Value = isis_sms.Text
        tablaUsuarios.Item(15, fila).Value = cmb_tipo_usuario.Text
        ' Column 15 keeps the type text and column 16 the code from traerusuario;
        ' tablaUsuarios_Click uses column 16 to restore the combo.
        tablaUsuarios.Item(16, fila).Value = traerusuario(cmb_tipo_usuario.Text)
        tablaUsuarios.Item(18, fila).Value = isis_bpm_usuario.Text
        ' Resetting the editor clears ultFilaUsuario, so the next save adds a new row rather than
        ' overwriting this one.
        btnCancelarUsuario_Click(sender, e)
    End Sub

    Private Sub btnCancelarUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarUsuario.Click, Button8.Click
        ultFilaUsuario = ""
        txtUsuarioNro.Text = ""
        txtNombreUsuario.Text = ""
        txtApellidoUsuario.Text = ""
        cmbVigente.Text = "SI"
        CmbControlHorario.Text = "General"
        txtClaveUsuario.Text = ""
        cHKisis.Checked = False
        isis_celular.Text = ""
        isis_clave.Text = ""
        isis_tiempo.Text = ""
        isis_sms.Text = ""
        isis_imei.Text = ""
        isis_bpm_usuario.Text = ""
        ' Selecting index 0 fires cmb_tipo_usuario_SelectedIndexChanged, which updates
        ' TAPA_HORARIOS.
        If cmb_tipo_usuario.Items.Count > 0 Then cmb_tipo_usuario.SelectedIndex = 0
        tablaHorarios.Rows.Clear()
    End Sub

    ''' <summary>
    ''' "Deshabilitar seleccionado": la fila queda en rojo, btnGuardarCuenta_Click la graba con chk_hab 0.
    ''' </summary>
    Private Sub btnEliminarUsuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarUsuario.Click
        If tablaUsuarios.CurrentRow Is Nothing Then Exit Sub
        ' Only the colour changes here; nothing reaches the base until the account is saved.
        tablaUsuarios.Item(0, tablaUsuarios.CurrentRow.Index).Style.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' "Borrar usuarios deshabilitados": la grabacion no borra usuarios, se borran aqui de la base.
    ''' </summary>
    Private Sub btn_borra_definitiva_usuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_borra_definitiva_usuarios.Click
        If MsgBox("¿ Borra definitivamente los usuarios deshabilitados ?", MsgBoxStyle.YesNo, "Advertencia") <> MsgBoxResult.Yes Then Exit Sub
        ' Every delete below is restricted to this group and account.
        Dim condicion As String = " and cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
        For fila As Integer = tablaUsuarios.Rows.Count - 1 To 0 Step -1
            ' Rows marked red, or with "0" in column 0, are removed.
            If tablaUsuarios.Item(0, fila).Style.BackColor = Color.Red Or celda(tablaUsuarios, 0, fila) = "0" Then
                ' Val normalizes the number ("007" gives "7") for the numeric filters below.
                Dim numero As String = Val(celda(tablaUsuarios, 1, fila)).ToString
                ' A column 14 of 0 (users added in this session) skips the base entirely; they are
                ' only removed from the grids.
                If Val(celda(tablaUsuarios, 14, fila)) <> 0 Then
                    strsql = "delete from usuarios_permitidos where cod_usuario_permitido = " & Val(celda(tablaUsuarios, 14, fila)).ToString & condicion
                    ' Only this first delete is checked. A failure stops the loop, with rows later
                    ' in grid order already removed and this row and those before it left in
                    ' place.
                    If mysql_execute(strsql) = -1 Then
                        MsgBox("Error al borrar usuarios", MsgBoxStyle.Critical, "Error")
                        Exit Sub
                    End If
                    mysql_execute("delete from n_isis where usuario_permitido = " & numero & condicion)
                    mysql_execute("delete from horarios_usuarios_permitidos where usuario_numero = " & numero & condicion)
                End If
                ' Schedules are matched on the trimmed text, not Val, so "007" and "7" are treated
                ' as different users here.
                For h As Integer = tmpHorarios.Rows.Count - 1 To 0 Step -1
                    If celda(tmpHorarios, 0, h).Trim = celda(tablaUsuarios, 1, fila).Trim Then tmpHorarios.Rows.RemoveAt(h)
                Next
                tablaUsuarios.Rows.RemoveAt(fila)
            End If
        Next
        ' The editor is cleared because ultFilaUsuario may point at a removed or shifted row.
        btnCancelarUsuario_Click(sender, e)
    End Sub

    Private Sub cmb_tipo_usuario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_tipo_usuario.SelectedIndexChanged
        'el usuario general usa los horarios del comercio (HORARIOS PERMITIDOS)
        TAPA_HORARIOS.Visible = (traerusuario(cmb_tipo_usuario.Text) = "G")
    End Sub

    Private Sub Label111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label111.Click
        MsgBox(formatoTelefono, MsgBoxStyle.Information, "Celular BPM/ISIS")
    End Sub

    ''' <summary>
    ''' "Enviar SMS Bienvenida": Timer_confirmacion_sms pide el codigo con el SMS al servidor.
    ''' </summary>
    Private Sub Bvenida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bvenida.Click
        If txtUsuarioNro.Text.Trim = "" Or isis_celular.Text.Trim = "" Then
            MsgBox("Seleccione un usuario con celular BPM/ISIS", MsgBoxStyle.Critical, "Advertencia")
            Exit Sub
        End If
        ' The button stays disabled until the tick finishes, which prevents a second request
        ' meanwhile.
        Bvenida.Enabled = False
        ' The timer defers the web call so the click handler returns first. The tick disables the
        ' timer, so the call runs once.
        Timer_confirmacion_sms.Enabled = True
    End Sub

    Private Sub Timer_confirmacion_sms_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_confirmacion_sms.Tick
        Timer_confirmacion_sms.Enabled = False
        Dim codigo As String = ""
        Try
            ' The boxes are read at tick time. An exception leaves codigo empty and is only
            ' written to debug output, so the user sees the failure message.
            codigo = WebService.generaCodigo(txtCodGrupoAnterior.Text, txtCodCuentaAnterior.Text, txtUsuarioNro.Text.Trim, isis_celular.Text.Trim)
        Catch ex As Exception
            Debug.Print("generaCodigo " & ex.Message)
        End Try
        ' The button is re-enabled whether or not the call succeeded.
        Bvenida.Enabled = True
        If codigo = "" Then
            MsgBox("No se pudo enviar el SMS de bienvenida", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("SMS de bienvenida enviado al " & isis_celular.Text.Trim, MsgBoxStyle.Information, "SMS")
        End If
    End Sub

    '--- horarios del usuario

    Private Sub calculaSalida()
        ' The hours may use a comma. For example, entrada 08:00 with "1,5" gives 09:30.
        TextBox26.Text = Format(dtentrada.Value.AddHours(Val(TextBox25.Text.Replace(",", "."))), "HH:mm")
    End Sub

    Private Sub cmbDia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDia.SelectedIndexChanged
        calculaSalida()
    End Sub

    Private Sub dtentrada_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtentrada.ValueChanged
        calculaSalida()
    End Sub

    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        calculaSalida()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Hours go up by one, capped at 24. Format "0.00" may use a culture comma, which is
        ' replaced, so 7.5 becomes "8.50".
        TextBox25.Text = Format(Math.Min(Val(TextBox25.Text.Replace(",", ".")) + 1, 24), "0.00").Replace(",", ".")
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        TextBox25.Text = Format(Math.Max(Val(TextBox25.Text.Replace(",", ".")) - 1, 0), "0.00").Replace(",", ".")
    End Sub

    ''' <summary>
    ''' ">": el dia (o los dias de "Lu-Vi", "Sa,Do", "Lu-Do") a tmpHorarios, junto a las filas del mismo
    ''' usuario (la grabacion borra los horarios de un usuario al llegar a su primera fila).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not usuarioNumerico() Then Exit Sub
        ' Recomputing first makes the inserted salida match the current entrada and hours.
        calculaSalida()
        Dim dias() As String = diasHP(cmbDia.Text.Trim)
        ' This starts at the end and moves just after the user's last row. For example, with rows
        ' for users 5, 5, 8, adding for user 5 inserts at index 2.
        Dim pos As Integer = tmpHorarios.Rows.Count
        For i As Integer = 0 To tmpHorarios.Rows.Count - 1
            If celda(tmpHorarios, 0, i).Trim = txtUsuarioNro.Text.Trim Then pos = i + 1
        Next
        For Each dia As String In dias
            ' The column order is user, day, entrada, hours, salida, tolerance, which
            ' verHorariosUsuario and the grid copy in the same order.
            tmpHorarios.Rows.Insert(pos, txtUsuarioNro.Text.Trim, dia, Format(dtentrada.Value, "HH:mm"), TextBox25.Text.Replace(",", "."), TextBox26.Text, txtTolerancia.Text.Trim)
            ' Each further day of a group goes after the previous one, keeping the days in order.
            pos = pos + 1
        Next
        verHorariosUsuario()
    End Sub

    ''' <summary>
    ''' "X": la fila queda con dia "*": la grabacion borra los horarios del usuario y no la inserta.
    ''' </summary>
    Private Sub btnDelHorario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelHorario.Click
        If tablaHorarios.CurrentRow Is Nothing Then Exit Sub
        ' Column 6 of tablaHorarios holds the tmpHorarios index. The "*" day hides the row from
        ' verHorariosUsuario.
        tmpHorarios.Item(1, CInt(celda(tablaHorarios, 6, tablaHorarios.CurrentRow.Index))).Value = "*"
        verHorariosUsuario()
    End Sub

    Private Sub tablaHorarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaHorarios.Click
        If tablaHorarios.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = tablaHorarios.CurrentRow.Index
        cmbDia.Text = celda(tablaHorarios, 1, fila)
        Try
            ' The picker's date is kept and only the time comes from the cell; a parse failure
            ' keeps the old time.
            dtentrada.Value = dtentrada.Value.Date + TimeSpan.Parse(celda(tablaHorarios, 2, fila))
        Catch
        End Try
        ' This fires TextBox25_TextChanged, which recomputes the salida shown in TextBox26.
        TextBox25.Text = celda(tablaHorarios, 3, fila).Replace(",", ".")
        txtTolerancia.Text = celda(tablaHorarios, 5, fila)
    End Sub

End Class
