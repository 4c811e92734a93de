Partial Public Class frmAltadeCuentas

    '-------------------------------------------------------------------------------------------
    ' CONTACTOS: las filas de tablaContactos van en las columnas que lee btnGuardarCuenta_Click
    ' (0 est, 1 orden, 2 nombre, 3 apellido, 4 telefonos, 5 direccion, 12 contrasena, 14 email,
    ' 15 sms, 16 llamar, 17 cod_contacto (0 = nuevo), 19 general, 20 emergencia, 21 tecnico,
    ' 22 ultima modificacion dd/MM/yyyy). Colores de la columna 0 como la leyenda de la pestaña:
    ' nuevo verde, modificado amarillo, deshabilitado rojo.
    '-------------------------------------------------------------------------------------------

    Private Function marcado(ByVal valor As Object) As Boolean
        ' Appending "" turns a Nothing cell into text before trimming. Only "1" or uppercase "SI"
        ' count as checked, so an empty cell reads as unchecked.
        Return Trim(valor & "") = "1" Or Trim(valor & "") = "SI"
    End Function

    ''' <summary>
    ''' The writing side of marcado: the result is always "1" or "0".
    ''' </summary>
    Private Function unoCero(ByVal si As Boolean) As String
        If si Then Return "1"
        Return "0"
    End Function

    ''' <summary>Uno mas que el mayor numero de la columna 1 (orden / nro_zona): lo nuevo no pisa otra fila.</summary>
    Private Function siguienteNumero(ByVal grilla As DataGridView) As String
        Dim mayor As Integer = 0
        For i As Integer = 0 To grilla.Rows.Count - 1
            ' Val reads the leading number of each cell, so blank or text cells count as 0. Rows
            ' numbered 1, 2 and 5 give "6"; gaps are not reused.
            mayor = Math.Max(mayor, CInt(Val(grilla.Item(1, i).Value & "")))
        Next
        Return (mayor + 1).ToString
    End Function

    Private Const formatoTelefono As String = "El formato de teléfono debe ser:" & vbNewLine & "Código de Area + Telefono (sin el 15 para celulares)"

    Private Sub btnGuardarContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarContacto.Click
        Dim faltan As String = ""
        ' All missing fields are gathered into one message, for example " Orden Telefono".
        If txtOrden.Text.Trim = "" Then faltan = faltan & " Orden"
        If txtNombreContacto.Text.Trim = "" Then faltan = faltan & " Nombre"
        If txtTelefonoContacto.Text.Trim = "" Then faltan = faltan & " Telefono"
        If faltan <> "" Then
            MsgBox("Faltan Datos:" & faltan, MsgBoxStyle.Critical, "FALTAN DATOS DEL CONTACTO")
            Exit Sub
        End If
        If Not numero_DDN(txtTelefonoContacto.Text) Then
            MsgBox(formatoTelefono, MsgBoxStyle.Critical, _
                   "Telefono de " & txtNombreContacto.Text & " " & txtApellidoContacto.Text & " mal cargado")
            Exit Sub
        End If
        Dim fila As Integer
        ' An empty ultFilaContacto means a new row. Every cell is blanked, cod_contacto becomes
        ' "0" and the marker turns green. Otherwise the index chosen in tablaContactos_Click is
        ' reused and painted yellow, which also returns a red (disabled) row to enabled.
        If ultFilaContacto = "" Then
            fila = tablaContactos.Rows.Add()
            For c As Integer = 0 To tablaContactos.ColumnCount - 1
                tablaContactos.Item(c, fila).Value = ""
            Next
            tablaContactos.Item(17, fila).Value = "0"
            tablaContactos.Item(0, fila).Style.BackColor = Color.FromArgb(0, 192, 0)
        Else
            fila = CInt(ultFilaContacto)
            tablaContactos.Item(0, fila).Style.BackColor = Color.Yellow
        End If
        tablaContactos.Item(1, fila).Value = txtOrden.Text.Trim
        tablaContactos.Item(2, fila).Value = txtNombreContacto.Text.Trim
        tablaContactos.Item(3, fila).Value = txtApellidoContacto.Text.Trim
        tablaContactos.Item(4, fila).Value = txtTelefonoContacto.Text.Trim
        tablaContactos.Item(5, fila).Value = txtDireccionContacto.Text.Trim
        tablaContactos.Item(12, fila).Value = txtClaveContacto.Text.Trim
        tablaContactos.Item(14, fila).Value = unoCero(chk_email.Checked)
        tablaContactos.Item(15, fila).Value = unoCero(chk_sms_contactos.Checked)
        tablaContactos.Item(16, fila).Value = unoCero(chk_llamar_contactos.Checked)
        tablaContactos.Item(19, fila).Value = unoCero(chk_general.Checked)
        tablaContactos.Item(20, fila).Value = unoCero(chk_emergencia.Checked)
        tablaContactos.Item(21, fila).Value = unoCero(chk_tecnico.Checked)
        ' The modification stamp is written as dd/MM/yyyy, the format of column 22.
        tablaContactos.Item(22, fila).Value = Format(Now, "dd/MM/yyyy")
        modificado = True
        ' Resetting clears ultFilaContacto, so the next save adds a row instead of overwriting
        ' this one.
        btnCancelarContacto_Click(sender, e)
    End Sub

    Private Sub btnCancelarContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarContacto.Click, Button6.Click
        ultFilaContacto = ""
        txtOrden.Text = siguienteNumero(tablaContactos)
        Dim emergencia As Boolean = False
        ' The missing-emergency warning shows when no row that is not red has emergencia marked.
        ' If the only emergency contact is disabled, the warning comes back.
        For i As Integer = 0 To tablaContactos.Rows.Count - 1
            If tablaContactos.Item(0, i).Style.BackColor <> Color.Red AndAlso marcado(tablaContactos.Item(20, i).Value) Then emergencia = True
        Next
        LABEL_CONTACTO_EMERGENCIA.Visible = Not emergencia
        txtNombreContacto.Text = ""
        txtApellidoContacto.Text = ""
        txtTelefonoContacto.Text = ""
        txtDireccionContacto.Text = ""
        txtClaveContacto.Text = ""
        txtultimamodificacionContacto.Text = ""
        chk_email.Checked = False
        chk_sms_contactos.Checked = False
        chk_llamar_contactos.Checked = False
        chk_general.Checked = False
        chk_emergencia.Checked = False
        chk_tecnico.Checked = False
        confirmacion_sms.Visible = False
        ' Setting Checked in code does not raise Click, so the handler is called directly to keep
        ' Button12 in step with the cleared SMS box.
        chk_sms_contactos_Click(sender, e)
    End Sub

    Private Sub tablaContactos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaContactos.Click
        If tablaContactos.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = tablaContactos.CurrentRow.Index
        ' The index is kept as text and read back with CInt by the save and disable handlers.
        ultFilaContacto = fila.ToString
        txtOrden.Text = tablaContactos.Item(1, fila).Value & ""
        txtNombreContacto.Text = tablaContactos.Item(2, fila).Value & ""
        txtApellidoContacto.Text = tablaContactos.Item(3, fila).Value & ""
        txtTelefonoContacto.Text = tablaContactos.Item(4, fila).Value & ""
        txtDireccionContacto.Text = tablaContactos.Item(5, fila).Value & ""
        txtClaveContacto.Text = tablaContactos.Item(12, fila).Value & ""
        chk_email.Checked = marcado(tablaContactos.Item(14, fila).Value)
        chk_sms_contactos.Checked = marcado(tablaContactos.Item(15, fila).Value)
        chk_llamar_contactos.Checked = marcado(tablaContactos.Item(16, fila).Value)
        chk_general.Checked = marcado(tablaContactos.Item(19, fila).Value)
        chk_emergencia.Checked = marcado(tablaContactos.Item(20, fila).Value)
        chk_tecnico.Checked = marcado(tablaContactos.Item(21, fila).Value)
        txtultimamodificacionContacto.Text = tablaContactos.Item(22, fila).Value & ""
        confirmacion_sms.Visible = False
        chk_sms_contactos_Click(sender, e)
    End Sub

    Private Sub tablaContactos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tablaContactos.CellContentClick
        ' A click on a cell's content, such as a check cell, loads the row the same way as a plain
        ' click.
        tablaContactos_Click(sender, e)
    End Sub

    ''' <summary>
    ''' "Deshabilitar seleccionado": la fila queda en rojo y la grabacion la escribe con chk_hab 0.
    ''' </summary>
    Private Sub btnBorrarContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarContacto.Click
        If ultFilaContacto = "" Then Exit Sub
        ' The row is only painted here; nothing is written until the account is saved.
        tablaContactos.Item(0, CInt(ultFilaContacto)).Style.BackColor = Color.Red
        modificado = True
        btnCancelarContacto_Click(sender, e)
    End Sub

    ''' <summary>
    ''' "Borrar contactos deshabilitados": la grabacion no borra contactos, se borran aqui de la base.
    ''' </summary>
    Private Sub btn_borra_definitiva_contactos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_borra_definitiva_contactos.Click
        If MsgBox("¿ Borra definitivamente los contactos deshabilitados ?", MsgBoxStyle.YesNo, "Advertencia") <> MsgBoxResult.Yes Then Exit Sub
        ' The loop walks from the last row down, so RemoveAt does not shift rows not yet visited.
        For i As Integer = tablaContactos.Rows.Count - 1 To 0 Step -1
            If tablaContactos.Item(0, i).Style.BackColor = Color.Red Then
                ' A cod_contacto of 0 was never saved, so that row is only removed from the grid.
                If Val(tablaContactos.Item(17, i).Value & "") <> 0 Then
                    strsql = "delete from contactos where cod_contacto = " & Val(tablaContactos.Item(17, i).Value & "") & _
                        " and cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text) & "'"
                    ' A failed delete stops the loop. Rows already handled are gone from both grid
                    ' and database; the rest stay red.
                    If mysql_execute(strsql) = -1 Then
                        MsgBox("Error al borrar contactos", MsgBoxStyle.Critical, "Error")
                        Exit Sub
                    End If
                End If
                tablaContactos.Rows.RemoveAt(i)
            End If
        Next
        btnCancelarContacto_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Solo un contacto habilitado para recibir SMS puede recibir el SMS de prueba.
    ''' </summary>
    Private Sub chk_sms_contactos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_sms_contactos.Click
        Button12.Visible = chk_sms_contactos.Checked
    End Sub

    Private Sub txtTelefonoContacto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelefonoContacto.TextChanged, isis_celular.TextChanged
        'solo numeros y separadores
        Dim caja As TextBox = CType(sender, TextBox)
        Dim limpio As String = valida_telefono(caja.Text)
        If limpio <> caja.Text Then
            caja.Text = limpio
            caja.SelectionStart = limpio.Length
        End If
    End Sub

    ''' <summary>
    ''' "Enviar SMS de Prueba": el SMS queda en sms_salientes para que lo envie el servidor;
    ''' confirmacion_sms queda a la espera de que el servidor lo envie.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The number must pass the same check as when a contact is saved.
        If Not numero_DDN(txtTelefonoContacto.Text) Then
            MsgBox(formatoTelefono, MsgBoxStyle.Critical, _
                   "Telefono de " & txtNombreContacto.Text & " " & txtApellidoContacto.Text & " mal cargado")
            Exit Sub
        End If
        ' Mid keeps at most 160 characters of the message, and the destination below is cut to 30.
        Dim texto As String = Mid("SMS de prueba para " & txtNombreContacto.Text.Trim & " " & txtApellidoContacto.Text.Trim & _
                                  ", cuenta " & txtCodGrupoAnterior.Text & "-" & txtCodCuentaAnterior.Text, 1, 160)
        ' The group and account come from the Anterior keys; now() stamps the row with the
        ' database server's time.
        strsql = "insert into sms_salientes(fecha,cod_grupo,cod_cuenta,destino,texto) values (now(),'" & sqlTexto(txtCodGrupoAnterior.Text) & "','" & _
            sqlTexto(txtCodCuentaAnterior.Text) & "','" & sqlTexto(Mid(txtTelefonoContacto.Text.Trim, 1, 30)) & "','" & sqlTexto(texto) & "')"
        If mysql_execute(strsql) = -1 Then
            MsgBox("No se pudo enviar el SMS de prueba", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' The label only shows that the insert succeeded. tablaContactos_Click and the cancel
        ' handler hide it again.
        confirmacion_sms.Visible = True
    End Sub

    '-------------------------------------------------------------------------------------------
    ' ZONAS: 0 est, 1 nro_zona, 2 nombre, 3 descripcion, 4 camara, 5 procede, 7 interna,
    ' 8 externa. La grabacion reemplaza por nro_zona, asi que una zona es su numero: guardar con
    ' un numero que ya esta en la grilla modifica esa fila. Procede es el modo de reportar, en el
    ' orden de los botones: 0 normal, 1 tormenta, 2 SMS, 3 no se procede.
    '-------------------------------------------------------------------------------------------

    Private Sub btnGuardarZona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarZona.Click
        If txtNroZona.Text.Trim = "" Then
            MsgBox("Faltan Datos: Nro de zona", MsgBoxStyle.Critical, "FALTAN DATOS DE LA ZONA")
            Exit Sub
        End If
        Dim fila As Integer = -1
        ' The match is by trimmed text, so "01" and "1" are different zones; if a number appears
        ' twice, the last matching row is used.
        For i As Integer = 0 To tablaZonas.Rows.Count - 1
            If (tablaZonas.Item(1, i).Value & "").Trim = txtNroZona.Text.Trim Then fila = i
        Next
        If fila = -1 Then
            ' A new zone gets blank cells and a green marker; an existing one turns yellow, which
            ' also brings back a red zone.
            fila = tablaZonas.Rows.Add()
            For c As Integer = 0 To tablaZonas.ColumnCount - 1
                tablaZonas.Item(c, fila).Value = ""
            Next
            tablaZonas.Item(0, fila).Style.BackColor = Color.FromArgb(0, 192, 0)
        Else
            tablaZonas.Item(0, fila).Style.BackColor = Color.Yellow
        End If
        ' The position of the checked radio in modos is the stored Procede code; with none checked
        ' it stays 0 (normal).
        Dim modos() As RadioButton = {radNormal, RadTormenta, radSMS, radNoProcede}
        Dim procede As Integer = 0
        For m As Integer = 0 To modos.Length - 1
            If modos(m).Checked Then procede = m
        Next
        tablaZonas.Item(1, fila).Value = txtNroZona.Text.Trim
        tablaZonas.Item(2, fila).Value = txtNombreZona.Text.Trim
        tablaZonas.Item(3, fila).Value = txtDescripcionZona.Text.Trim
        tablaZonas.Item(4, fila).Value = txtCamaraZona.Text.Trim
        tablaZonas.Item(5, fila).Value = procede.ToString
        ' Interna and externa are stored in separate columns as "1" or "0".
        tablaZonas.Item(7, fila).Value = unoCero(RadINTERNA.Checked)
        tablaZonas.Item(8, fila).Value = unoCero(RadEXTERNA.Checked)
        modificado = True
        btnCancelarZona_Click(sender, e)
    End Sub

    Private Sub btnCancelarZona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarZona.Click, Button7.Click
        ' The handler is also bound to Button7. Zones 1 to 8 make it propose "9", and it resets
        ' the zone to normal and interna.
        ultFilaZona = ""
        txtNroZona.Text = siguienteNumero(tablaZonas)
        txtNombreZona.Text = ""
        txtDescripcionZona.Text = ""
        txtCamaraZona.Text = ""
        radNormal.Checked = True
        RadINTERNA.Checked = True
    End Sub

    Private Sub tablaZonas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaZonas.Click
        If tablaZonas.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = tablaZonas.CurrentRow.Index
        ultFilaZona = fila.ToString
        txtNroZona.Text = tablaZonas.Item(1, fila).Value & ""
        txtNombreZona.Text = tablaZonas.Item(2, fila).Value & ""
        txtDescripcionZona.Text = tablaZonas.Item(3, fila).Value & ""
        txtCamaraZona.Text = tablaZonas.Item(4, fila).Value & ""
        Dim modos() As RadioButton = {radNormal, RadTormenta, radSMS, radNoProcede}
        For m As Integer = 0 To modos.Length - 1
            ' Each radio is checked when Procede equals its position; a blank cell gives Val 0 and
            ' so normal.
            modos(m).Checked = (Val(tablaZonas.Item(5, fila).Value & "") = m)
        Next
        ' Only the externa column is read; interna is set as its opposite, so a row with both
        ' columns "0" shows as interna.
        RadEXTERNA.Checked = marcado(tablaZonas.Item(8, fila).Value)
        RadINTERNA.Checked = Not RadEXTERNA.Checked
    End Sub

    ''' <summary>
    ''' "Deshabilitar seleccionada": la fila queda en rojo y la grabacion la escribe con chk_hab 0.
    ''' </summary>
    Private Sub btnEliminarZona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarZona.Click
        If ultFilaZona = "" Then Exit Sub
        ' As with contacts, the row is only painted here and written at save.
        tablaZonas.Item(0, CInt(ultFilaZona)).Style.BackColor = Color.Red
        modificado = True
        btnCancelarZona_Click(sender, e)
    End Sub

    ''' <summary>
    ''' "Borrar zonas deshabilitadas": la grabacion no borra zonas, se borran aqui de la base.
    ''' </summary>
    Private Sub btn_borra_definitiva_zonas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_borra_definitiva_zonas.Click
        If MsgBox("¿ Borra definitivamente las zonas deshabilitadas ?", MsgBoxStyle.YesNo, "Advertencia") <> MsgBoxResult.Yes Then Exit Sub
        ' The walk runs backwards as for contacts. A delete is sent by group, account and nro_zona
        ' for every red row, whether or not it was ever saved; a failed delete stops the loop.
        For i As Integer = tablaZonas.Rows.Count - 1 To 0 Step -1
            If tablaZonas.Item(0, i).Style.BackColor = Color.Red Then
                strsql = "delete from zonas where cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & "' and cod_cuenta = '" & _
                    sqlTexto(txtCodCuentaAnterior.Text) & "' and nro_zona = '" & sqlTexto((tablaZonas.Item(1, i).Value & "").Trim) & "'"
                If mysql_execute(strsql) = -1 Then
                    MsgBox("Error al borrar zonas", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                tablaZonas.Rows.RemoveAt(i)
            End If
        Next
        btnCancelarZona_Click(sender, e)
    End Sub

End Class
