Partial Public Class frmAltadeCuentas

    '----------------------------------- SEÑALES -----------------------------------
    ' Grilla_senales (como la lee btnGuardarCuenta_Click): 0 Hab, 1 accionar, 2 email, 3 sms, 4 codigo,
    ' 5 parametro, 6 R_codigo, 7 R_parametro, 8 TRestaura, 9 descripcion, 10 accion, 11 r_accion, 12 UZ.

    ''' <summary>
    ''' La señal elegida a los cuadros de edicion. ultFilaSenales guarda su fila; vale "" mientras se
    ''' llenan los cuadros, asi sus eventos no escriben en la grilla.
    ''' </summary>
    Private Sub Grilla_senales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grilla_senales.Click, Grilla_senales.CellContentClick
        If Grilla_senales.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = Grilla_senales.CurrentRow.Index
        ultFilaSenales = ""
        ' The combos must already hold their items before Text and SelectedIndex are set below.
        ' Otherwise the action texts and the type index would not match any item.
        combosSenales()
        ' Code and parameter form the row key that senalAFila and btnAddFila_Click match on, so
        ' they are locked while an existing row is shown; btnNuevo_Click unlocks them.
        txt_sen_codigo.ReadOnly = True
        txt_sen_parametro.ReadOnly = True
        With Grilla_senales
            chkaccionar.Checked = marcado(.Item(1, fila).Value)
            chkemail.Checked = marcado(.Item(2, fila).Value)
            chksms_senales.Checked = marcado(.Item(3, fila).Value)
            ' Concatenating with "" turns an empty (Nothing) cell into "", so a blank cell never
            ' fails the assignment.
            txt_sen_codigo.Text = "" & .Item(4, fila).Value
            txt_sen_parametro.Text = "" & .Item(5, fila).Value
            txt_sen_codrest.Text = "" & .Item(6, fila).Value
            txt_sen_parrest.Text = "" & .Item(7, fila).Value
            txt_sen_trestablec.Text = "" & .Item(8, fila).Value
            txt_sen_descripcion.Text = "" & .Item(9, fila).Value
            senales_acciones.Text = "" & .Item(10, fila).Value
            rest_senales_acciones.Text = "" & .Item(11, fila).Value
            ' This relies on precarga.tipoParametro_cod being index-aligned with the
            ' precarga.tipoParametro items loaded into cmbTipoParametro. A UZ code not in the list
            ' gives -1, which leaves the combo with no selection.
            cmbTipoParametro.SelectedIndex = Array.IndexOf(precarga.tipoParametro_cod, Trim("" & .Item(12, fila).Value))
        End With
        ' Only now, with every box loaded, does the row become the write-back target for
        ' senalAFila.
        ultFilaSenales = fila.ToString
    End Sub

    Private Sub combosSenales()
        ' Only senales_acciones is checked because the three combos are always filled together.
        ' This happens once, on the first signal loaded or the first "Nuevo...".
        If senales_acciones.Items.Count = 0 Then
            LlenaCombo_obj(senales_acciones, precarga.accion)
            LlenaCombo_obj(rest_senales_acciones, precarga.accion)
            LlenaCombo_obj(cmbTipoParametro, precarga.tipoParametro)
        End If
    End Sub

    ''' <summary>"Nuevo...": Señal Personalizada vacia, sin fila elegida, con codigo y parametro para escribir.</summary>
    Private Sub btnNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' With no target row, edits in the boxes stay out of the grid until btnAddFila_Click
        ' assigns one.
        ultFilaSenales = ""
        combosSenales()
        chkaccionar.Checked = False
        chkemail.Checked = False
        chksms_senales.Checked = False
        ' Clearing txt_sen_descripcion fires its TextChanged, which does nothing because
        ' ultFilaSenales was emptied above.
        For Each cuadro As TextBox In New TextBox() {txt_sen_codigo, txt_sen_parametro, txt_sen_codrest, txt_sen_parrest, txt_sen_trestablec, txt_sen_descripcion}
            cuadro.Text = ""
        Next
        ' This fires rest_senales_acciones_SelectedIndexChanged, again a no-op while no row is
        ' targeted.
        senales_acciones.SelectedIndex = -1
        rest_senales_acciones.SelectedIndex = -1
        cmbTipoParametro.SelectedIndex = -1
        txt_sen_codigo.ReadOnly = False
        txt_sen_parametro.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Los cuadros de edicion vuelven a la fila de la que salieron (codigo y parametro son la clave), que
    ''' queda en amarillo (modificada) para que la grabe btnGuardarCuenta_Click.
    ''' </summary>
    Private Sub senalAFila()
        ' Empty means either that no row was chosen or that the boxes are still being loaded.
        If ultFilaSenales = "" Then Exit Sub
        Dim fila As Integer = CInt(ultFilaSenales)
        With Grilla_senales
            ' This refuses to write when the index is past the last row or when the boxes' code or
            ' parameter no longer equal the row's key. For example, row 3 keyed "E130"/"001" is
            ' left untouched while the boxes show "E130"/"002".
            If fila >= .RowCount OrElse "" & .Item(4, fila).Value <> txt_sen_codigo.Text OrElse "" & .Item(5, fila).Value <> txt_sen_parametro.Text Then Exit Sub
            .Item(1, fila).Value = unoCero(chkaccionar.Checked)
            .Item(2, fila).Value = unoCero(chkemail.Checked)
            .Item(3, fila).Value = unoCero(chksms_senales.Checked)
            .Item(6, fila).Value = txt_sen_codrest.Text.Trim
            .Item(7, fila).Value = txt_sen_parrest.Text.Trim
            ' Val reads the leading number and CInt rounds it. For example, "15 min" gives "15",
            ' "2.6" gives "3", and an empty or non-numeric box gives "0".
            .Item(8, fila).Value = CInt(Val(txt_sen_trestablec.Text)).ToString
            .Item(9, fila).Value = txt_sen_descripcion.Text.Trim
            .Item(10, fila).Value = senales_acciones.Text
            .Item(11, fila).Value = rest_senales_acciones.Text
            ' With no type selected, the row keeps the UZ it had.
            If cmbTipoParametro.SelectedIndex >= 0 Then .Item(12, fila).Value = precarga.tipoParametro_cod(cmbTipoParametro.SelectedIndex)
            ' Every write-back paints the row yellow. That is why btnAddFila_Click paints new rows
            ' green only after calling this.
            .Item(0, fila).Style.BackColor = Color.Yellow
        End With
    End Sub

    ''' <summary>
    ''' Only this box and the restore-action combo push edits live. Each call copies all boxes, so
    ''' edits to the other boxes reach the row the next time one of these fires or "Agregar" is
    ''' clicked.
    ''' </summary>
    Private Sub txt_sen_descripcion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sen_descripcion.TextChanged
        senalAFila()
    End Sub

    Private Sub rest_senales_acciones_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rest_senales_acciones.SelectedIndexChanged
        senalAFila()
    End Sub

    ''' <summary>
    ''' "Agregar / Grabar Señal": todos los cuadros de edicion a la fila de ese codigo y parametro; si no
    ''' la hay, a una fila nueva en verde, que btnGuardarCuenta_Click graba en n_m_personalizada.
    ''' </summary>
    Private Sub btnAddFila_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFila.Click
        ' The trimmed text is written back into the boxes because senalAFila compares the
        ' untrimmed box text with the key cells. Without this, " E130" would never match the
        ' "E130" row.
        txt_sen_codigo.Text = txt_sen_codigo.Text.Trim
        txt_sen_parametro.Text = txt_sen_parametro.Text.Trim
        ' Only the code is required; an empty parameter is a valid key.
        If txt_sen_codigo.Text = "" Then
            MsgBox("Ingrese el código de la señal", MsgBoxStyle.Critical, "Señales personalizadas")
            Exit Sub
        End If
        Dim fila As Integer = -1
        ' The loop does not stop early, so if two rows share the key, the last one is used.
        For i As Integer = 0 To Grilla_senales.RowCount - 1
            If "" & Grilla_senales.Item(4, i).Value = txt_sen_codigo.Text AndAlso "" & Grilla_senales.Item(5, i).Value = txt_sen_parametro.Text Then fila = i
        Next
        Dim nueva As Boolean = fila < 0
        ' Rows.Add returns the new row's index. The key cells are filled here so that senalAFila's
        ' key check passes; the other cells are blank until senalAFila writes them.
        If nueva Then fila = Grilla_senales.Rows.Add("", "", "", "", txt_sen_codigo.Text, txt_sen_parametro.Text, "", "", "", "", "", "", "")
        ' The row stays the target afterwards, so later edits keep flowing into it.
        ultFilaSenales = fila.ToString
        senalAFila()
        If nueva Then Grilla_senales.Item(0, fila).Style.BackColor = Color.Green
    End Sub

    ''' <summary>"Deshabilitar seleccionada": en rojo; al grabar se borra de n_m_personalizada.</summary>
    Private Sub btn_borra_senal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_borra_senal.Click
        If Grilla_senales.CurrentRow Is Nothing Then Exit Sub
        ' Only the colour changes. Editing this row afterwards repaints it yellow through
        ' senalAFila, which drops the mark.
        Grilla_senales.Item(0, Grilla_senales.CurrentRow.Index).Style.BackColor = Color.Red
    End Sub

    ''' <summary>"Borrar señales deshabilitadas": las filas en rojo se borran de la cuenta y de la grilla.</summary>
    Private Sub btn_borra_definitiva_senales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_borra_definitiva_senales.Click
        ' The stored index would point at the wrong row once rows are removed below.
        ultFilaSenales = ""
        ' The loop walks backwards so that RemoveAt does not shift rows not yet visited.
        For fila As Integer = Grilla_senales.RowCount - 1 To 0 Step -1
            If Grilla_senales.Item(0, fila).Style.BackColor = Color.Red Then
                strsql = "delete from n_m_personalizada where codigo = '" & sqlTexto("" & Grilla_senales.Item(4, fila).Value) & "' and parametro = '" & _
                    sqlTexto("" & Grilla_senales.Item(5, fila).Value) & "' and cod_grupo = '" & sqlTexto(txtCodGrupoAnterior.Text) & _
                    "' and cod_cuenta = '" & sqlTexto(txtCodCuentaAnterior.Text.Trim) & "'"
                ' A return of -1 is taken as failure and the loop stops. Red rows after this one
                ' in grid order are already gone from the base and the grid; this row and those
                ' before it remain red.
                If mysql_execute(strsql) = -1 Then
                    MsgBox("Error al borrar la señal " & Grilla_senales.Item(4, fila).Value & " " & Grilla_senales.Item(5, fila).Value, MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End If
                Grilla_senales.Rows.RemoveAt(fila)
            End If
        Next
    End Sub

    ''' <summary>
    ''' "Probar Señal": como trata la cuenta el codigo y parametro de prueba: su señal personalizada
    ''' (Grilla_senales, sin las deshabilitadas), si no la de su plantilla grupal, si no la estandar
    ''' (msg_alarmas); el parametro se nombra con la zona o el usuario de la cuenta segun UZ.
    ''' </summary>
    Private Sub btn_probar_senal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_probar_senal.Click
        Dim codigo As String = txt_sen_pruebacod.Text.Trim
        Dim parametro As String = txt_sen_probparametro.Text.Trim
        If codigo = "" Then
            MsgBox("Ingrese el código de la señal a probar", MsgBoxStyle.Information, "Probador de señales")
            Exit Sub
        End If
        ' There must be at least 8 columns before iniTabla_obj receives 8 headers and 8 widths.
        If Grilla_prueba_senal.ColumnCount < 8 Then Grilla_prueba_senal.ColumnCount = 8
        iniTabla_obj(Grilla_prueba_senal, "Origen,Código,Parámetro,Descripción,Acción,Zona / Usuario,Restaura con,R. Acción", "150,50,60,150,110,130,80,110")
        Grilla_prueba_senal.Rows.Clear()

        'origen, descripcion, accion, UZ, restaura con, accion de restauracion
        Dim r() As String = Nothing
        ' The grid is searched first, so unsaved edits and new green rows count, while red rows
        ' are skipped as if deleted.
        With Grilla_senales
            For fila As Integer = 0 To .RowCount - 1
                If .Item(0, fila).Style.BackColor <> Color.Red AndAlso "" & .Item(4, fila).Value = codigo AndAlso "" & .Item(5, fila).Value = parametro Then
                    ' Restore code and parameter are joined by a space and trimmed. "E130" with an
                    ' empty parameter gives "E130", not "E130 ".
                    r = New String() {"Personalizada de la cuenta", "" & .Item(9, fila).Value, "" & .Item(10, fila).Value, "" & .Item(12, fila).Value, _
                                      Trim(.Item(6, fila).Value & " " & .Item(7, fila).Value), "" & .Item(11, fila).Value}
                    Exit For
                End If
            Next
        End With
        ' The values are escaped once and used by both queries below.
        Dim cod As String = sqlTexto(codigo)
        Dim par As String = sqlTexto(parametro)
        Dim tmp As New DataTable
        Dim origen As String = "Estándar"
        ' Index 0 of cmbPlantillas is treated as "no template", so only a real template is
        ' searched.
        If r Is Nothing AndAlso cmbPlantillas.SelectedIndex > 0 Then
            origen = "Plantilla " & cmbPlantillas.Text
            ' The five columns come back in the order of r(1) to r(5). The template is found by
            ' matching its n_m_grupos description to the combo text.
            OpenRS(tmp, "select ifnull(g.descripcion, ''), ifnull(a.nom_accion, ''), ifnull(g.UZ, ''), trim(concat(ifnull(g.r_codigo, ''), ' ', ifnull(g.r_parametro, ''))), " & _
                   "ifnull(ra.nom_accion, '') from n_m_grupal g join n_m_grupos n on n.cod_grupal = g.cod_grupal left join acciones a on a.cod_accion = g.cod_accion " & _
                   "left join acciones ra on ra.cod_accion = g.r_cod_accion where n.descripcion = '" & sqlTexto(cmbPlantillas.Text) & "' and g.codigo = '" & cod & "' and g.parametro = '" & par & "'")
        End If
        ' This applies when the template query found nothing or never ran (tmp still empty).
        ' origen is reset because it may hold the template name.
        If r Is Nothing AndAlso tmp.Rows.Count = 0 Then
            origen = "Estándar"
            ' A new table is used so the empty template result's columns are not reused.
            tmp = New DataTable
            ' A standard signal has no UZ or restore data, so r(3) ends up "" and no zone or user
            ' name is looked up.
            OpenRS(tmp, "select trim(concat(ifnull(m.desc_codigo, ''), ' ', ifnull(m.desc_parametro, ''))), ifnull(a.nom_accion, ''), '', '', '' " & _
                   "from msg_alarmas m left join acciones a on a.cod_accion = m.cod_accion where m.codigo = '" & cod & "' and m.parametro = '" & par & "'")
        End If
        ' Only the first result row is used; its columns 0 to 4 fill r(1) to r(5).
        If r Is Nothing AndAlso tmp.Rows.Count > 0 Then
            r = New String() {origen, "", "", "", "", ""}
            For c As Integer = 0 To 4
                r(c + 1) = tmp.Rows(0).Item(c).ToString
            Next
        End If
        If r Is Nothing Then
            encontrado.Text = "Señal no encontrada"
            Exit Sub
        End If

        Dim nombre As String = ""
        ' A UZ of "Z" names a zone and "U" names a user; any other value leaves the name column
        ' empty.
        Select Case r(3)
            Case "Z"
                For fila As Integer = 0 To tablaZonas.RowCount - 1
                    ' The comparison is numeric, so parameter "007" matches zone "7". The loop has
                    ' no exit, so the last match wins.
                    If Val("" & tablaZonas.Item(1, fila).Value) = Val(parametro) Then nombre = "Zona " & tablaZonas.Item(1, fila).Value & " " & tablaZonas.Item(2, fila).Value
                Next
            Case "U"
                For fila As Integer = 0 To tablaUsuarios.RowCount - 1
                    If Val("" & tablaUsuarios.Item(1, fila).Value) = Val(parametro) Then nombre = "Usuario " & tablaUsuarios.Item(1, fila).Value & " " & tablaUsuarios.Item(2, fila).Value & " " & tablaUsuarios.Item(3, fila).Value
                Next
        End Select
        Grilla_prueba_senal.Rows.Add(r(0), codigo, parametro, r(1), r(2), nombre, r(4), r(5))
        encontrado.Text = "Encontrada: " & r(0)
    End Sub

    '----------------------------- HORARIOS PERMITIDOS -----------------------------
    ' tablaHP: 0 Hab, 1 dia (Lu..Do, Fe, Di), 2 desde, 3 horas, 4 hasta, 5 tolerancia.

    Private Shared Function diasHP(ByVal dia As String) As String()
        ' This maps the day combo's text to the codes kept in column 1. Button1_Click uses it too
        ' for user schedules.
        Select Case dia
            Case "Lu-Vi"
                Return New String() {"Lu", "Ma", "Mi", "Ju", "Vi"}
            Case "Sa,Do"
                Return New String() {"Sa", "Do"}
            Case "Lu-Do"
                Return New String() {"Lu", "Ma", "Mi", "Ju", "Vi", "Sa", "Do"}
            Case Else
                ' A two-letter day passes unchanged ("Ma" gives {"Ma"}), and an empty text gives
                ' one empty code.
                Return New String() {Mid(dia, 1, 2)}    'Feriado -> Fe, Dia especial -> Di
        End Select
    End Function

    Private Function horasHP() As Double
        ' The comma becomes a dot because Val only reads dot decimals. "1,5" gives 1.5, and "" or
        ' non-numeric text gives 0.
        Return Val(horas_text.Text.Replace(",", "."))
    End Function

    ''' <summary>
    ''' This returns the first row with that day code, or -1 when the day has no row.
    ''' </summary>
    Private Function filaHP(ByVal dia As String) As Integer
        For fila As Integer = 0 To tablaHP.RowCount - 1
            If "" & tablaHP.Item(1, fila).Value = dia Then Return fila
        Next
        Return -1
    End Function

    Private Sub horarioAEditor(ByVal fila As Integer)
        ' This reverses the "Fe" and "Di" codes of diasHP so the combo shows its full text.
        Select Case "" & tablaHP.Item(1, fila).Value
            Case "Fe"
                cmbDiaHP.Text = "Feriado"
            Case "Di"
                cmbDiaHP.Text = "Dia especial"
            Case Else
                cmbDiaHP.Text = "" & tablaHP.Item(1, fila).Value
        End Select
        Try
            ' The cell holds "HH:mm" (for example "08:30"). An empty or malformed cell throws, and
            ' the picker then keeps its previous time.
            dtdesdeHP.Value = Today.Add(TimeSpan.Parse("" & tablaHP.Item(2, fila).Value))
        Catch
        End Try
        ' This fires dtdesdeHP_ValueChanged through horas_text.TextChanged, which recomputes
        ' hasta_text.
        horas_text.Text = "" & tablaHP.Item(3, fila).Value
        txtToleranciaHP.Text = "" & tablaHP.Item(5, fila).Value
    End Sub

    Private Sub tablaHP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tablaHP.Click, tablaHP.CellContentClick
        If tablaHP.CurrentRow Is Nothing Then Exit Sub
        horarioAEditor(tablaHP.CurrentRow.Index)
    End Sub

    ''' <summary>Un dia que ya tiene horario lo muestra para editarlo.</summary>
    Private Sub cmbDiaHP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiaHP.SelectedIndexChanged
        Dim dias() As String = diasHP("" & cmbDiaHP.SelectedItem)
        ' Groups such as "Lu-Vi" cover several rows, so only single-day choices load an existing
        ' row into the editor.
        If dias.Length = 1 AndAlso filaHP(dias(0)) >= 0 Then horarioAEditor(filaHP(dias(0)))
    End Sub

    Private Sub dtdesdeHP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtdesdeHP.ValueChanged, horas_text.TextChanged
        ' For example, desde 08:30 with horas "9,5" is 570 minutes, giving 18:00. The time wraps
        ' past midnight, so 20:00 plus 6 hours shows 02:00.
        hasta_text.Text = Format(dtdesdeHP.Value.AddMinutes(horasHP() * 60), "HH:mm")
    End Sub

    Private Sub horas_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles horas_text.LostFocus
        ' On an out-of-range value the box is reset to "0" rather than left as typed.
        If horasHP() < 0 Or horasHP() > 24 Then
            MsgBox("Las horas permitidas deben ser más de 0 y hasta 24", MsgBoxStyle.Critical, "Horarios permitidos")
            horas_text.Text = "0"
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The result is clamped to 24. ToString may write the culture's decimal comma ("2,5"),
        ' which horasHP reads back correctly.
        horas_text.Text = Math.Min(24, horasHP() + 1).ToString
    End Sub

    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        horas_text.Text = Math.Max(0, horasHP() - 1).ToString
    End Sub

    ''' <summary>
    ''' "Guardar Horario": cada dia elegido (Lu-Vi, Sa,Do y Lu-Do son varios) toma desde, horas, hasta y
    ''' tolerancia; el que ya estaba en la grilla se reemplaza. En amarillo hasta grabar la cuenta.
    ''' </summary>
    Private Sub btnAgregarHorarioHP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarHorarioHP.Click
        If cmbDiaHP.Text.Trim = "" Then
            MsgBox("Elija el día", MsgBoxStyle.Critical, "Horarios permitidos")
            Exit Sub
        End If
        ' Unlike the LostFocus check, zero hours is rejected here.
        If horasHP() <= 0 Or horasHP() > 24 Then
            MsgBox("Las horas permitidas deben ser más de 0 y hasta 24", MsgBoxStyle.Critical, "Horarios permitidos")
            Exit Sub
        End If
        ' Each day gets one row. An existing row for that day is reused, so the grid never gains a
        ' second row for the same code.
        For Each dia As String In diasHP(cmbDiaHP.Text.Trim)
            Dim fila As Integer = filaHP(dia)
            If fila < 0 Then fila = tablaHP.Rows.Add()
            ' Column 0 stays blank; its colour carries the row state.
            tablaHP.Item(0, fila).Value = ""
            tablaHP.Item(1, fila).Value = dia
            tablaHP.Item(2, fila).Value = Format(dtdesdeHP.Value, "HH:mm")
            ' This is stored with ToString, so the decimal separator follows the current culture.
            tablaHP.Item(3, fila).Value = horasHP().ToString
            ' This uses the same calculation as hasta_text: start time plus hours in minutes,
            ' shown as "HH:mm".
            tablaHP.Item(4, fila).Value = Format(dtdesdeHP.Value.AddMinutes(horasHP() * 60), "HH:mm")
            tablaHP.Item(5, fila).Value = txtToleranciaHP.Text.Trim
            ' A reused row that was red becomes yellow, so saving a day again undoes its
            ' deactivation.
            tablaHP.Item(0, fila).Style.BackColor = Color.Yellow
        Next
    End Sub

    ''' <summary>"Nuevo..." y "Cancelar Edición": los cuadros de edicion vacios; la grilla no cambia.</summary>
    Private Sub btncancelarhorarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncancelarhorarios.Click, Button10.Click
        ' Clearing the day fires cmbDiaHP_SelectedIndexChanged with no selected item.
        cmbDiaHP.SelectedIndex = -1
        ' Midnight of today fires dtdesdeHP_ValueChanged, which recomputes hasta_text.
        dtdesdeHP.Value = Today
        horas_text.Text = ""
        txtToleranciaHP.Text = ""
    End Sub

    ''' <summary>"Deshabilitar seleccionados": en rojo; se graban con chk_hab = 0.</summary>
    Private Sub btnDelHorarioHP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelHorarioHP.Click
        ' Every row that has any selected cell is marked; several selected cells in one row paint
        ' it more than once.
        For Each celda As DataGridViewCell In tablaHP.SelectedCells
            tablaHP.Item(0, celda.RowIndex).Style.BackColor = Color.Red
        Next
    End Sub

    ''' <summary>"Borrar dias deshabilitados": fuera de la grilla; al grabar se borran los que no se envian.</summary>
    Private Sub btn_borra_definitiva_dias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_borra_definitiva_dias.Click
        ' The loop walks backwards so removals do not skip rows. No query runs here.
        For fila As Integer = tablaHP.RowCount - 1 To 0 Step -1
            If tablaHP.Item(0, fila).Style.BackColor = Color.Red Then tablaHP.Rows.RemoveAt(fila)
        Next
    End Sub

End Class
